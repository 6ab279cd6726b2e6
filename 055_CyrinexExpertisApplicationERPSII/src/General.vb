' Shared helpers for the SII screens. They name and write XML message files, merge process logs
' and query results, and slice ID arrays into send blocks. They also parse amounts and dates from
' text, style grid rows and labels, and preview the message that would be sent for one record.
' GrabarFichero asks GetNombreFichero for a file name and identifier, then serialises the object
' into the folder read from SIIParametro. VisualizarDatosEnviar, reached through the
' VisualizarDatos overloads, runs a SIIControlEnvio preparation task, converts its output to the
' class of the configured Hacienda and shows the log and the XML in forms. Option Compare Text
' makes the string comparisons in this module ignore case.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Engine.DAConocimiento
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General.AsientosErrores
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Xml.Serialization
#End Region

Public Module General
    Public LENG_MAX_ERROR As Integer = 300

    ''' <summary>
    ''' Alias under which AbrirConsultaSII opens and closes the SII query form.
    ''' </summary>
    Public ALIAS_CI_SII As String = "CISIIESTADOS"

    Public cnACCION_MODIFICAR_DATOS_SII As String = "Modificar datos SII en Factura"
    Public cnACCION_PARAMETROS As String = "Ver Parámetros"
    Public cnACCION_VISUALIZAR_DATOS_ALTA As String = "Visualizar Datos Alta"
    Public cnACCION_VISUALIZAR_DATOS_MODIFICACION As String = "Visualizar Datos Modificación"
    Public cnACCION_VISUALIZAR_DATOS_BAJA As String = "Visualizar Datos Baja"
    Public cnACCION_VISUALIZAR_DATOS_ANULACION As String = "Visualizar Datos Anulación"

    ''' <summary>
    ''' Opens the SII query form on the requested tab. Any instance already open is closed first, so
    ''' each call opens a fresh form that receives the new tab parameter.
    ''' </summary>
    Public Function AbrirConsultaSII(ByVal SelectedTab As String)
        If ExpertisApp.IsFormOpen(ALIAS_CI_SII) Then
            ExpertisApp.CloseForm(ALIAS_CI_SII)
        End If

        Dim Params As New Hashtable

        ' The tab name is passed upper-cased under the key SelectedTab.
        Params("SelectedTab") = UCase(SelectedTab)
        ExpertisApp.OpenForm(ALIAS_CI_SII, Nothing, Params, Nothing)
    End Function


    ''' <summary>
    ''' Builds a one-column table of year choices from the local clock: the previous year, the
    ''' current year and the next year, in that order. For a current year Y the rows are Y-1, Y and
    ''' Y+1. The column is typed String, so each integer is stored as its text.
    ''' </summary>
    Public Function CreateDtEjercicios() As DataTable
        Dim dtEjercicios As New DataTable
        dtEjercicios.Columns.Add("Ejercicio", GetType(String))

        Dim añoActual As Integer = Year(Today)
        For Each año As Integer In New Integer() {añoActual - 1, añoActual, añoActual + 1}
            Dim dr As DataRow = dtEjercicios.NewRow
            dr("Ejercicio") = año
            dtEjercicios.Rows.Add(dr)
        Next
        Return dtEjercicios
    End Function


    ''' <summary>
    ''' Appends the created elements and errors of logOrigen to the end of logDestino's arrays,
    ''' keeping their order, and returns logDestino. When logDestino is Nothing a new LogProcess is
    ''' created, so callers must use the returned value rather than their own variable. A Nothing
    ''' logOrigen, or one whose arrays are empty, leaves the destination unchanged.
    ''' </summary>
    Public Function JoinLog(ByVal logDestino As LogProcess, ByVal logOrigen As LogProcess) As LogProcess
        If logDestino Is Nothing Then
            logDestino = New LogProcess
        End If
        If Not logOrigen Is Nothing Then
            If Not logOrigen.CreatedElements Is Nothing AndAlso logOrigen.CreatedElements.Count > 0 Then
                For Each objCreado As CreateElement In logOrigen.CreatedElements
                    ' Each incoming item grows the array by one slot; ReDim Preserve keeps the
                    ' existing items, and the next line fills the new last slot. With 2 elements
                    ' in the destination and 3 incoming, the array goes to 3, then 4, then 5
                    ' items.
                    ReDim Preserve logDestino.CreatedElements(logDestino.CreatedElements.Length)

                    logDestino.CreatedElements(logDestino.CreatedElements.Length - 1) = objCreado
                Next
            End If
            If Not logOrigen.Errors Is Nothing AndAlso logOrigen.Errors.Count > 0 Then
                For Each objError As ClassErrors In logOrigen.Errors
                    ' Same one-slot growth as for created elements, applied to the error list.
                    ReDim Preserve logDestino.Errors(logDestino.Errors.Length)

                    logDestino.Errors(logDestino.Errors.Length - 1) = objError
                Next
            End If
        End If
        Return logDestino
    End Function


    ''' <summary>
    ''' Input for GrabarFichero: the object to serialise, plus the service and operation that choose
    ''' the file name prefix. Respuesta and NombreFicheroOrigen switch naming to the response form
    ''' derived from an earlier file name. The constructor does not set MessageIdentifierOrigen or
    ''' Texto, so they must be assigned afterwards when needed.
    ''' </summary>
    <Serializable()> Public Class DataGrabarFichero
        Public ObjetoGrabar As Object
        Public Respuesta As Boolean
        Public NombreFicheroOrigen As String
        Public MessageIdentifierOrigen As String
        Public TipoFichero As enumSIIServicios
        Public TipoOperacion As enumSIITipoOperacion
        Public Texto As String


        Public Sub New(ByVal ObjetoGrabar As Object, ByVal TipoFichero As enumSIIServicios, ByVal TipoOperacion As enumSIITipoOperacion, Optional ByVal Respuesta As Boolean = False, Optional ByVal NombreFicheroOrigen As String = "")
            Me.ObjetoGrabar = ObjetoGrabar
            Me.TipoFichero = TipoFichero
            Me.TipoOperacion = TipoOperacion
            Me.Respuesta = Respuesta
            Me.NombreFicheroOrigen = NombreFicheroOrigen
        End Sub
    End Class

    ''' <summary>
    ''' Output of GrabarFichero. GrabarFichero leaves RutaFichero empty and puts the full written
    ''' path in RutaFicheroProcesado, together with the identifier from GetNombreFichero.
    ''' </summary>
    <Serializable()> Public Class DataGrabarFicheroResult
        Public RutaFichero As String
        Public RutaFicheroProcesado As String
        Public MessageIdentifier As String

        ''' <summary>
        ''' Arguments map in order to RutaFichero, RutaFicheroProcesado and MessageIdentifier; the
        ''' second parameter's name differs from the field it fills.
        ''' </summary>
        Public Sub New(ByVal RutaFichero As String, ByVal RutaFicheroProcesados As String, ByVal MessageIdentifier As String)
            Me.RutaFichero = RutaFichero
            Me.RutaFicheroProcesado = RutaFicheroProcesados
            Me.MessageIdentifier = MessageIdentifier
        End Sub
    End Class

    ''' <summary>
    ''' Writes data.ObjetoGrabar as indented UTF-8 XML into the folder configured in SIIParametro
    ''' and returns the written path and the message identifier. The folder is created when it is
    ''' missing, and a file of the same name is replaced. For non-response files the timestamp in
    ''' the name and the returned MessageIdentifier are the same value, because both come from one
    ''' GetNombreFichero call.
    ''' </summary>
    Public Function GrabarFichero(ByVal data As DataGrabarFichero) As DataGrabarFicheroResult
        Dim RutaFicheros As String = New SIIParametro().SIIRutaFicheros()
        If Not System.IO.Directory.Exists(RutaFicheros) Then
            System.IO.Directory.CreateDirectory(RutaFicheros)
        End If

        ' The identifier argument starts empty and is replaced below only when the caller supplied
        ' one. An empty MessageIdentifierOrigen therefore leaves GetNombreFichero to create a
        ' timestamp for responses.
        Dim dataGetNombreFichero As New DataGetNombreFichero(data.TipoFichero, data.TipoOperacion, data.Respuesta, data.NombreFicheroOrigen, "")
        If Length(data.MessageIdentifierOrigen) > 0 Then
            dataGetNombreFichero.MessageIdentifierOrigen = data.MessageIdentifierOrigen
        End If
        ' Texto is copied only when it is not empty, following the same rule as the identifier
        ' above.
        If Length(data.Texto) > 0 Then
            dataGetNombreFichero.Texto = data.Texto
        End If

        Dim NameFichero As DataGetNombreFicheroResult = GetNombreFichero(dataGetNombreFichero)

        ' A separator is added only when the path lacks one, so a folder configured with or
        ' without a trailing separator gives the same full path.
        If Right(RutaFicheros, 1) <> System.IO.Path.DirectorySeparatorChar Then
            RutaFicheros = RutaFicheros & System.IO.Path.DirectorySeparatorChar
        End If

        Dim RutaFichero As String = RutaFicheros & NameFichero.NombreFichero

        ' Deleting first means the writer always starts from a new file rather than from old
        ' content.
        If System.IO.File.Exists(RutaFichero) Then
            System.IO.File.Delete(RutaFichero)
        End If

        Dim writer As System.Xml.XmlTextWriter = New System.Xml.XmlTextWriter(RutaFichero, System.Text.Encoding.UTF8)
        Try
            writer.Formatting = System.Xml.Formatting.Indented
            ' The serializer is built from the runtime type of the object, so any XML-serialisable
            ' class can be passed. A Nothing ObjetoGrabar throws here, because GetType cannot be
            ' called on it.
            Dim oXmlSerializer As New XmlSerializer(data.ObjetoGrabar.GetType)
            ' A namespace table holding a single empty qualified name stops XmlSerializer from
            ' adding the default xsi and xsd namespace declarations to the root element.
            oXmlSerializer.Serialize(writer, data.ObjetoGrabar, New System.Xml.Serialization.XmlSerializerNamespaces(New System.Xml.XmlQualifiedName() {New System.Xml.XmlQualifiedName()}))
        Finally
            ' Closing in Finally releases the file handle even when serialisation throws.
            writer.Close()
        End Try

        Return New DataGrabarFicheroResult(String.Empty, RutaFichero, NameFichero.MessageIdentifier)
    End Function
    ''' <summary>
    ''' Input for GetNombreFichero; its fields mean the same as the matching fields of
    ''' DataGrabarFichero. Texto is not a constructor parameter.
    ''' </summary>
    <Serializable()> Public Class DataGetNombreFichero
        Public TipoFichero As enumSIIServicios
        Public TipoOperacion As enumSIITipoOperacion
        Public Respuesta As Boolean
        Public NombreFicheroOrigen As String
        Public MessageIdentifierOrigen As String
        Public Texto As String

        Public Sub New(ByVal TipoFichero As enumSIIServicios, ByVal TipoOperacion As enumSIITipoOperacion, Optional ByVal Respuesta As Boolean = False, Optional ByVal NombreFicheroOrigen As String = "", Optional ByVal MessageIdentifierOrigen As String = "")
            Me.TipoFichero = TipoFichero
            Me.TipoOperacion = TipoOperacion
            Me.Respuesta = Respuesta
            Me.NombreFicheroOrigen = NombreFicheroOrigen
            Me.MessageIdentifierOrigen = MessageIdentifierOrigen
        End Sub
    End Class

    ''' <summary>
    ''' Name of the file to write and the message identifier tied to it.
    ''' </summary>
    <Serializable()> Public Class DataGetNombreFicheroResult
        Public NombreFichero As String
        Public MessageIdentifier As String
    End Class

    ''' <summary>
    ''' Chooses the XML file name. For a response it keeps the base name of the origin file, appends
    ''' '-Respuesta.xml' and reuses the origin's identifier when one is given. Otherwise it joins a
    ''' service prefix, an operation letter and a millisecond timestamp; FacturasRecibidas with
    ''' Baja, for example, gives 'eFR-B-&lt;stamp&gt;.xml'.
    ''' </summary>
    Public Function GetNombreFichero(ByVal data As DataGetNombreFichero) As DataGetNombreFicheroResult
        Dim result As New DataGetNombreFicheroResult
        If data.Respuesta Then
            ' Without an origin name no response name can be derived. A message is raised through
            ' GenerateMessage, and both result fields are left unset.
            If Length(data.NombreFicheroOrigen) = 0 Then
                ExpertisApp.GenerateMessage("Debe indicar el nombre de Origen para buscar el Fichero Respuesta.")
            Else
                ' A response keeps the identifier of the message it answers when the caller
                ' supplied one.
                result.MessageIdentifier = data.MessageIdentifierOrigen
                If Length(result.MessageIdentifier) = 0 Then
                    ' Fallback identifier in the format yyyyMMddHHmmssfff: 17 digits, down to
                    ' milliseconds.
                    result.MessageIdentifier = Format(Now, "yyyyMMddHHmmssfff")
                End If
                ' Only the file name part of the origin is kept. A full path ending in
                ' 'eFE-A-<stamp>.xml' therefore becomes 'eFE-A-<stamp>-Respuesta.xml', and
                ' GrabarFichero places it in its own folder.
                result.NombreFichero = System.IO.Path.GetFileNameWithoutExtension(data.NombreFicheroOrigen) & "-Respuesta.xml"
            End If
        Else
            ' The same timestamp serves as both the identifier and the variable part of the name.
            result.MessageIdentifier = Format(Now, "yyyyMMddHHmmssfff")
            Dim svTipoFichero As String = String.Empty
            Dim svTipoOperacion As String = String.Empty
            ' A service not listed here leaves the prefix empty, so the name holds only the
            ' operation letter and the timestamp.
            Select Case data.TipoFichero
                Case enumSIIServicios.FacturasEmitidas
                    svTipoFichero = "eFE-"
                Case enumSIIServicios.FacturasRecibidas
                    svTipoFichero = "eFR-"
                Case enumSIIServicios.BienesInversion
                    svTipoFichero = "eBI-"
                Case enumSIIServicios.OpIntracomunitarias
                    svTipoFichero = "eOI-"
                Case enumSIIServicios.CobrosEmitidos
                    svTipoFichero = "eCE-"
                Case enumSIIServicios.CobrosMetalico
                    svTipoFichero = "eCM-"
                Case enumSIIServicios.PagosRecibidos
                    svTipoFichero = "ePR-"
                Case enumSIIServicios.SeguimientoComunicaciones
                    svTipoFichero = "eSEG-"
            End Select

            Select Case data.TipoOperacion
                Case enumSIITipoOperacion.Alta
                    svTipoOperacion = "A-"
                Case enumSIITipoOperacion.Modificacion
                    svTipoOperacion = "M-"
                ' Baja and Anulacion share the letter 'B-', so their file names cannot be told
                ' apart by name alone.
                Case enumSIITipoOperacion.Baja, enumSIITipoOperacion.Anulacion
                    svTipoOperacion = "B-"
                Case enumSIITipoOperacion.Consulta
                    svTipoOperacion = "C-"
            End Select

            result.NombreFichero = svTipoFichero & svTipoOperacion & result.MessageIdentifier & ".xml"
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns a row filter on an enumeration table with Name and Value columns, restricting it to
    ''' enumSIITipoOperacion choices. With ModoVencimientos it removes Baja, Modificacion and
    ''' Consulta, so Alta and Anulacion stay, which are the two operations VisualizarDatosEnviar
    ''' accepts for Cobros and Pagos. Otherwise it removes Anulacion and Consulta. The enum values
    ''' are concatenated into the text as their numbers.
    ''' </summary>
    Public Function FiltroEnumeradoTipoOperacion(ByVal ModoVencimientos As Boolean) As String
        If ModoVencimientos Then
            Return "Name = 'enumSIITipoOperacion' AND Value <> " & enumSIITipoOperacion.Baja & " AND Value <> " & enumSIITipoOperacion.Modificacion & " AND Value <> " & enumSIITipoOperacion.Consulta
        Else
            Return "Name = 'enumSIITipoOperacion' AND Value <> " & enumSIITipoOperacion.Anulacion & " AND Value <> " & enumSIITipoOperacion.Consulta
        End If
    End Function

    ''' <summary>
    ''' Returns the next block of at most NumMAXRegistros IDs, starting at index
    ''' NumRegistrosTratados. When the whole array fits in one block it is returned in full and the
    ''' offset is ignored. Example: with 250 IDs, a block size of 100 and 200 already treated, i
    ''' runs from 0 to 99 but only indices 200 to 249 exist, so 50 IDs come back; with 300 treated
    ''' the result is empty.
    ''' </summary>
    Public Function PrepararBloqueEnvio(ByVal IDRegistros() As Integer, ByVal NumRegistrosTratados As Integer, ByVal NumMAXRegistros As Integer) As Integer()
        Dim IDSelec() As Integer = New Integer() {}

        If IDRegistros.Count <= NumMAXRegistros Then
            ' For an empty input this gives an upper bound of -1, which is an empty array.
            ReDim IDSelec(IDRegistros.Count - 1)
            IDRegistros.CopyTo(IDSelec, 0)
        Else
            For i As Integer = 0 To NumMAXRegistros - 1
                ' Once the offset passes the last index the remaining i values are skipped, so the
                ' array grows only while source items remain.
                If IDRegistros.Count - 1 >= NumRegistrosTratados + i Then
                    ReDim Preserve IDSelec(i)
                    IDSelec(i) = IDRegistros(NumRegistrosTratados + i)
                End If
            Next
        End If
        Return IDSelec
    End Function

    ''' <summary>
    ''' String version of PrepararBloqueEnvio, with the same block and offset rules.
    ''' </summary>
    Public Function PrepararBloqueEnvioString(ByVal IDRegistros() As String, ByVal NumRegistrosTratados As Integer, ByVal NumMAXRegistros As Integer) As String()
        Dim IDSelec() As String = New String() {}

        If IDRegistros.Count <= NumMAXRegistros Then
            ReDim IDSelec(IDRegistros.Count - 1)
            IDRegistros.CopyTo(IDSelec, 0)
        Else
            For i As Integer = 0 To NumMAXRegistros - 1
                If IDRegistros.Count - 1 >= NumRegistrosTratados + i Then
                    ReDim Preserve IDSelec(i)
                    IDSelec(i) = IDRegistros(NumRegistrosTratados + i)
                End If
            Next
        End If
        Return IDSelec
    End Function

    ''' <summary>
    ''' Converts amount text that uses '.' as its decimal mark into a Double. Each '.' is swapped
    ''' for the culture's currency decimal separator before the implicit conversion, which reads the
    ''' current culture. With ',' as separator, '1234.56' becomes '1234,56' and then 1234.56.
    ''' </summary>
    Public Function FormatoNumericoLocal(ByVal Importe As String) As Double
        If Length(Importe) > 0 Then
            Return Replace(Importe, ".", My.Application.Culture.NumberFormat.CurrencyDecimalSeparator)
        Else
        End If
    End Function

    ''' <summary>
    ''' Parses text whose first ten characters are a date split by '-', and whose last eight
    ''' characters are a time when they split by ':' into three parts. A first date part of two
    ''' characters means day-month-year; otherwise the order is year-month-day. Text shaped as
    ''' dd-MM-yyyy gives a date at midnight, and yyyy-MM-dd HH:mm:ss gives the date with its time.
    ''' </summary>
    Public Function FormatoDateLocal(ByVal Fecha As String) As Date
        Dim aFecha() As String = Split(Microsoft.VisualBasic.Left(Fecha, 10), "-")
        ' For a ten-character date with no time, the last eight characters contain '-' and no ':'.
        ' The split then gives one part, and the date-only branch is taken.
        Dim aHora() As String = Split(Microsoft.VisualBasic.Right(Fecha, 8), ":")

        If Not aFecha Is Nothing Then
            If aFecha.Count = 3 AndAlso (aHora Is Nothing OrElse aHora.Count < 3) Then
                ' Two characters in the first part mean the day comes first.
                If aFecha(0).Length = 2 Then
                    Return New Date(CInt(aFecha(2)), CInt(aFecha(1)), CInt(aFecha(0)))
                Else
                    Return New Date(CInt(aFecha(0)), CInt(aFecha(1)), CInt(aFecha(2)))
                End If
            ElseIf aFecha.Count = 3 AndAlso Not aHora Is Nothing AndAlso aHora.Count = 3 Then
                If aFecha(0).Length = 2 Then
                    ' The three time parts fill hours, minutes and seconds. CInt throws when a
                    ' date or time part is not numeric.
                    Return New Date(CInt(aFecha(2)), CInt(aFecha(1)), CInt(aFecha(0)), CInt(aHora(0)), CInt(aHora(1)), CInt(aHora(2)))
                Else
                    Return New Date(CInt(aFecha(0)), CInt(aFecha(1)), CInt(aFecha(2)), CInt(aHora(0)), CInt(aHora(1)), CInt(aHora(2)))
                End If
            Else
            End If
        End If
    End Function

    ''' <summary>
    ''' Row-load handler body. It sets the IconoError cell to image 0 when the row's
    ''' DescripcionError is not empty, and to -1 (no image) otherwise. Both columns must exist in
    ''' the grid's data and layout.
    ''' </summary>
    Public Sub AplicarFormatoError(ByVal g As Grid, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs)
        ' Rows with no underlying data row are left unchanged.
        If e Is Nothing OrElse e.Row.DataRow Is Nothing Then Exit Sub
        If Length(e.Row.DataRow("DescripcionError")) > 0 Then
            e.Row.Cells("IconoError").ImageIndex = 0
        Else
            e.Row.Cells("IconoError").ImageIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Shows the current row's DescripcionError in a read-only text dialog; no dialog opens when
    ''' the text is empty.
    ''' </summary>
    Public Sub MostrarTextoError(ByVal g As Grid)
        ' Concatenating String.Empty turns a Nothing value into an empty string before the length
        ' test.
        Dim svTexto As String = g.GetValue("DescripcionError") & String.Empty
        If Length(svTexto) > 0 Then
            Dim frmText As New FormularioTexto
            frmText.Texto = svTexto
            frmText.SoloLectura = True
            frmText.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens the SII parameters form. Its CambioEnModoPruebas flag is copied into the caller's
    ''' variable only when the form returns OK; on any other result the caller's value stays as it
    ''' was.
    ''' </summary>
    Public Sub AccionParametrosSII(ByRef CambioEnModoPruebas As Boolean)
        Dim form As New frmParametrosSII
        If form.AbrirFormulario = DialogResult.OK Then
            CambioEnModoPruebas = form.CambioEnModoPruebas
        End If
    End Sub

    ''' <summary>
    ''' Fixed style for the test-mode caption: 12-point bold Verdana in red.
    ''' </summary>
    Public Sub FormatearEntonoPruebas(ByVal lbl As Cyrinex.Expertis.Engine.UI.Label)
        lbl.Font = New Font("Verdana", 12, FontStyle.Bold)
        lbl.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' Keeps the control's font family and size and only switches the text to bold red.
    ''' </summary>
    Public Sub FormatearEtiquetasResaltadas(ByVal c As Control)
        c.Font = New Font(c.Font.FontFamily.Name, c.Font.Size, System.Drawing.FontStyle.Bold)
        c.ForeColor = Drawing.Color.Red
    End Sub

    ''' <summary>
    ''' Same highlight as FormatearEtiquetasResaltadas, plus a PeachPuff background.
    ''' </summary>
    Public Sub FormatearFondosResaltados(ByVal c As Control)
        c.Font = New Font(c.Font.FontFamily.Name, c.Font.Size, System.Drawing.FontStyle.Bold)
        c.ForeColor = Drawing.Color.Red
        c.BackColor = Drawing.Color.PeachPuff
    End Sub

#Region "Funciones genéricas de Conslta de Facturas"
    ''' <summary>
    ''' True only when the invoice type key equals one of the three coupon keys in SII_ETIQ_General;
    ''' the comparison ignores case because of Option Compare Text. An empty key returns False
    ''' without any comparison.
    ''' </summary>
    Public Function PermiteFacturaCupon(ByVal IDClaveTipoFactura As String)
        If Length(IDClaveTipoFactura) > 0 AndAlso (IDClaveTipoFactura = SII_ETIQ_General.CLAVE_FACTURA_CUPON_R1 OrElse IDClaveTipoFactura = SII_ETIQ_General.CLAVE_FACTURA_CUPON_R5 OrElse IDClaveTipoFactura = SII_ETIQ_General.CLAVE_FACTURA_CUPON_F4) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Previews the alta message for one numeric record ID, passing the string ID as Nothing. Only
    ''' the services that read the numeric ID produce output: FacturasEmitidas, FacturasRecibidas,
    ''' CobrosEmitidos and PagosRecibidos.
    ''' </summary>
    Public Sub VisualizarDatosAlta(ByVal IDFactura As Integer, ByVal servicio As enumSIIServicios)
        VisualizarDatosEnviar(enumSIITipoOperacion.Alta, servicio, IDFactura, Nothing)
    End Sub

    Public Sub VisualizarDatosModificacion(ByVal IDFactura As Integer, ByVal servicio As enumSIIServicios)
        VisualizarDatosEnviar(enumSIITipoOperacion.Modificacion, servicio, IDFactura, Nothing)
    End Sub

    Public Sub VisualizarDatosBaja(ByVal IDFactura As Integer, ByVal servicio As enumSIIServicios)
        VisualizarDatosEnviar(enumSIITipoOperacion.Baja, servicio, IDFactura, Nothing)
    End Sub

    ''' <summary>
    ''' String overloads pass 0 as the numeric ID. Only BienesInversion, OpIntracomunitarias and
    ''' CobrosMetalico read the string ID and build a message from it.
    ''' </summary>
    Public Sub VisualizarDatosAlta(ByVal ID As String, ByVal servicio As enumSIIServicios)
        VisualizarDatosEnviar(enumSIITipoOperacion.Alta, servicio, 0, ID)
    End Sub

    Public Sub VisualizarDatosModificacion(ByVal ID As String, ByVal servicio As enumSIIServicios)
        VisualizarDatosEnviar(enumSIITipoOperacion.Modificacion, servicio, 0, ID)
    End Sub

    Public Sub VisualizarDatosBaja(ByVal ID As String, ByVal servicio As enumSIIServicios)
        VisualizarDatosEnviar(enumSIITipoOperacion.Baja, servicio, 0, ID)
    End Sub

    ''' <summary>
    ''' VisualizarDatosEnviar handles Anulacion only for CobrosEmitidos and PagosRecibidos, which
    ''' take the vencimiento ID through the numeric parameter.
    ''' </summary>
    Public Sub VisualizarDatosAnulacion(ByVal IDVencimiento As Integer, ByVal servicio As enumSIIServicios)
        VisualizarDatosEnviar(enumSIITipoOperacion.Anulacion, servicio, IDVencimiento, Nothing)
    End Sub

    ''' <summary>
    ''' Builds the message that would go out for one record and shows it, without sending it. The
    ''' service and operation choose the SIIControlEnvio preparation task. Its log, when returned,
    ''' opens in frmMostrarLog; its message, converted to the class of the Hacienda configured in
    ''' SIIParametro, opens in frmVisorXML. Combinations not handled, such as Consulta or
    ''' SeguimientoComunicaciones, leave both empty, and nothing is shown.
    ''' </summary>
    Public Sub VisualizarDatosEnviar(ByVal TipoOperacion As enumSIITipoOperacion, ByVal servicio As enumSIIServicios, ByVal IDFactura As Integer, ByVal ID As String)
        ' Preparation tasks take arrays, so the numeric ID is wrapped in a one-item array even
        ' when the branch uses the string ID.
        Dim aIDs(0) As Integer : aIDs(0) = IDFactura
        Dim laLog As LogProcess = Nothing
        Dim Result As Object = Nothing
        Select Case servicio
            Case enumSIIServicios.FacturasEmitidas
                Select Case TipoOperacion
                    Case enumSIITipoOperacion.Alta, enumSIITipoOperacion.Modificacion
                        Dim dt As New DataSuministroFacturas(TipoOperacion, aIDs)
                        ' ExecuteTask runs the preparation method with dt and returns its typed
                        ' result. Each branch checks that result for Nothing before reading its
                        ' log or message.
                        Dim dtResultSuministro As DataSuministroFacturasEmitidasResult = ExpertisApp.ExecuteTask(Of DataSuministroFacturas, DataSuministroFacturasEmitidasResult)(AddressOf SIIControlEnvio.PrepararMensajeFacturasEmitidas, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.FrasEmitidas Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.FacturasEmitidas()
                            ' For Araba, Bizkaia and Gipuzkoa, ConvertirRespuesta converts the
                            ' message to that Hacienda's own class; any other Hacienda gets the
                            ' prepared object as it is. The same switch repeats in every branch
                            ' below.
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.FrasEmitidas, GetType(FacturasEmitidas.araba.SuministroLRFacturasEmitidas))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.FrasEmitidas, GetType(FacturasEmitidas.bizkaia.SuministroLRFacturasEmitidas))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.FrasEmitidas, GetType(FacturasEmitidas.gipuzkoa.SuministroLRFacturasEmitidas))
                                Case Else
                                    Result = dtResultSuministro.FrasEmitidas
                            End Select
                        End If
                    ' Baja uses its own data and result classes, and the message is read from
                    ' FrasBajas.
                    Case enumSIITipoOperacion.Baja
                        Dim dt As New DataBajaFactura(aIDs)
                        Dim dtResultBaja As DataBajaFacturasEmitidasResult = ExpertisApp.ExecuteTask(Of DataBajaFactura, DataBajaFacturasEmitidasResult)(AddressOf SIIControlEnvio.PrepararMensajeBajasFacturasEmitidas, dt)
                        If Not dtResultBaja Is Nothing AndAlso Not dtResultBaja.Log Is Nothing Then laLog = dtResultBaja.Log
                        If Not dtResultBaja Is Nothing AndAlso Not dtResultBaja.FrasBajas Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.FacturasEmitidas()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultBaja.FrasBajas, GetType(FacturasEmitidas.araba.BajaLRFacturasEmitidas))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultBaja.FrasBajas, GetType(FacturasEmitidas.bizkaia.BajaLRFacturasEmitidas))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultBaja.FrasBajas, GetType(FacturasEmitidas.gipuzkoa.BajaLRFacturasEmitidas))
                                Case Else
                                    Result = dtResultBaja.FrasBajas
                            End Select
                        End If
                End Select

            Case enumSIIServicios.FacturasRecibidas
                Select Case TipoOperacion
                    Case enumSIITipoOperacion.Alta, enumSIITipoOperacion.Modificacion
                        Dim dt As New DataSuministroFacturas(TipoOperacion, aIDs)
                        Dim dtResultSuministro As DataSuministroFacturasRecibidasResult = ExpertisApp.ExecuteTask(Of DataSuministroFacturas, DataSuministroFacturasRecibidasResult)(AddressOf SIIControlEnvio.PrepararMensajeFacturasRecibidas, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.FrasRecibidas Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.FacturasRecibidas()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.FrasRecibidas, GetType(FacturasRecibidas.araba.SuministroLRFacturasRecibidas))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.FrasRecibidas, GetType(FacturasRecibidas.bizkaia.SuministroLRFacturasRecibidas))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.FrasRecibidas, GetType(FacturasRecibidas.gipuzkoa.SuministroLRFacturasRecibidas))
                                Case Else
                                    Result = dtResultSuministro.FrasRecibidas
                            End Select
                        End If
                    Case enumSIITipoOperacion.Baja
                        Dim dt As New DataBajaFactura(aIDs)
                        Dim dtResultBaja As DataBajaFacturasRecibidasResult = ExpertisApp.ExecuteTask(Of DataBajaFactura, DataBajaFacturasRecibidasResult)(AddressOf SIIControlEnvio.PrepararMensajeBajasFacturasRecibidas, dt)
                        If Not dtResultBaja Is Nothing AndAlso Not dtResultBaja.Log Is Nothing Then laLog = dtResultBaja.Log
                        If Not dtResultBaja Is Nothing AndAlso Not dtResultBaja.FrasBajas Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.FacturasRecibidas()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultBaja.FrasBajas, GetType(FacturasRecibidas.araba.BajaLRFacturasRecibidas))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultBaja.FrasBajas, GetType(FacturasRecibidas.bizkaia.BajaLRFacturasRecibidas))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultBaja.FrasBajas, GetType(FacturasRecibidas.gipuzkoa.BajaLRFacturasRecibidas))
                                Case Else
                                    Result = dtResultBaja.FrasBajas
                            End Select
                        End If
                End Select

            ' Cobros and Pagos accept Alta and Anulacion instead of Modificacion and Baja, and
            ' treat the numeric ID as a vencimiento.
            Case enumSIIServicios.CobrosEmitidos
                Select Case TipoOperacion
                    Case enumSIITipoOperacion.Alta, enumSIITipoOperacion.Anulacion
                        Dim dt As New DataSuministroVencimientos(TipoOperacion, aIDs)
                        Dim dtResultSuministro As DataSuministroCobrosEmitidosResult = ExpertisApp.ExecuteTask(Of DataSuministroVencimientos, DataSuministroCobrosEmitidosResult)(AddressOf SIIControlEnvio.PrepararMensajeCobrosEmitidos, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.VtosEmitidos Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.CobrosEmitidos()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.VtosEmitidos, GetType(CobrosEmitidos.araba.SuministroLRCobrosEmitidas))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.VtosEmitidos, GetType(CobrosEmitidos.bizkaia.SuministroLRCobrosEmitidas))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.VtosEmitidos, GetType(CobrosEmitidos.gipuzkoa.SuministroLRCobrosEmitidas))
                                Case Else
                                    Result = dtResultSuministro.VtosEmitidos
                            End Select
                        End If
                End Select

            Case enumSIIServicios.PagosRecibidos
                Select Case TipoOperacion
                    Case enumSIITipoOperacion.Alta, enumSIITipoOperacion.Anulacion
                        Dim dt As New DataSuministroVencimientos(TipoOperacion, aIDs)
                        Dim dtResultSuministro As DataSuministroPagosRecibidosResult = ExpertisApp.ExecuteTask(Of DataSuministroVencimientos, DataSuministroPagosRecibidosResult)(AddressOf SIIControlEnvio.PrepararMensajePagosRecibidos, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.VtosRecibidos Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.PagosRecibidos()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.VtosRecibidos, GetType(PagosRecibidos.araba.SuministroLRPagosRecibidas))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.VtosRecibidos, GetType(PagosRecibidos.bizkaia.SuministroLRPagosRecibidas))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.VtosRecibidos, GetType(PagosRecibidos.gipuzkoa.SuministroLRPagosRecibidas))
                                Case Else
                                    Result = dtResultSuministro.VtosRecibidos
                            End Select
                        End If
                End Select

            ' From here on, the services identify records by the string ID wrapped in a one-item
            ' array.
            Case enumSIIServicios.BienesInversion
                Select Case TipoOperacion
                    Case enumSIITipoOperacion.Alta, enumSIITipoOperacion.Modificacion
                        Dim dt As New DataSuministroBienesInversion(TipoOperacion, New String() {ID})
                        Dim dtResultSuministro As DataSuministroBienesInversionResult = ExpertisApp.ExecuteTask(Of DataSuministroBienesInversion, DataSuministroBienesInversionResult)(AddressOf SIIControlEnvio.PrepararMensajeBienesInversion, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.BienesInv Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.BienesInversion()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.BienesInv, GetType(BienesInversion.araba.SuministroLRBienesInversion))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.BienesInv, GetType(BienesInversion.bizkaia.SuministroLRBienesInversion))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.BienesInv, GetType(BienesInversion.gipuzkoa.SuministroLRBienesInversion))
                                Case Else
                                    Result = dtResultSuministro.BienesInv
                            End Select
                        End If
                    Case enumSIITipoOperacion.Baja
                        Dim dt As New DataBajaBienesInversion(New String() {ID})
                        Dim dtResultSuministro As DataBajaBienesInversionResult = ExpertisApp.ExecuteTask(Of DataBajaBienesInversion, DataBajaBienesInversionResult)(AddressOf SIIControlEnvio.PrepararMensajeBajasBienesInversion, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.RegsBajas Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.BienesInversion()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.RegsBajas, GetType(BienesInversion.araba.BajaLRBienesInversion))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.RegsBajas, GetType(BienesInversion.bizkaia.BajaLRBienesInversion))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.RegsBajas, GetType(BienesInversion.gipuzkoa.BajaLRBienesInversion))
                                Case Else
                                    Result = dtResultSuministro.RegsBajas
                            End Select
                        End If
                End Select

            Case enumSIIServicios.OpIntracomunitarias
                Select Case TipoOperacion
                    Case enumSIITipoOperacion.Alta, enumSIITipoOperacion.Modificacion
                        Dim dt As New DataSuministroOpIntracomunitarias(TipoOperacion, New String() {ID})
                        Dim dtResultSuministro As DataSuministroOpIntracomunitariasResult = ExpertisApp.ExecuteTask(Of DataSuministroOpIntracomunitarias, DataSuministroOpIntracomunitariasResult)(AddressOf SIIControlEnvio.PrepararMensajeOpIntracomunitarias, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.OpIntra Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.OpIntracomunitarias()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.OpIntra, GetType(OpIntracomunitarias.araba.SuministroLRDetOperacionIntracomunitaria))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.OpIntra, GetType(OpIntracomunitarias.bizkaia.SuministroLRDetOperacionIntracomunitaria))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.OpIntra, GetType(OpIntracomunitarias.gipuzkoa.SuministroLRDetOperacionIntracomunitaria))
                                Case Else
                                    Result = dtResultSuministro.OpIntra
                            End Select
                        End If
                    Case enumSIITipoOperacion.Baja
                        Dim dt As New DataBajaOpIntracomunitarias(New String() {ID})
                        Dim dtResultSuministro As DataBajaOpIntracomunitariasResult = ExpertisApp.ExecuteTask(Of DataBajaOpIntracomunitarias, DataBajaOpIntracomunitariasResult)(AddressOf SIIControlEnvio.PrepararMensajeBajasOpIntracomunitarias, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.RegsBajas Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.OpIntracomunitarias()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.RegsBajas, GetType(OpIntracomunitarias.araba.BajaLRDetOperacionIntracomunitaria))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.RegsBajas, GetType(OpIntracomunitarias.bizkaia.BajaLRDetOperacionIntracomunitaria))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.RegsBajas, GetType(OpIntracomunitarias.gipuzkoa.BajaLRDetOperacionIntracomunitaria))
                                Case Else
                                    Result = dtResultSuministro.RegsBajas
                            End Select
                        End If
                End Select

            ' CobrosMetalico uses the OpTrascendenciaTributaria controller and classes rather than
            ' ones named after the service.
            Case enumSIIServicios.CobrosMetalico
                Select Case TipoOperacion
                    Case enumSIITipoOperacion.Alta, enumSIITipoOperacion.Modificacion
                        Dim dt As New DataSuministroIdentificadores(TipoOperacion, New String() {ID})
                        Dim dtResultSuministro As DataSuministroCobrosMetalicoResult = ExpertisApp.ExecuteTask(Of DataSuministroIdentificadores, DataSuministroCobrosMetalicoResult)(AddressOf SIIControlEnvio.PrepararMensajeCobrosMetalico, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.OpTrascenTributaria Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.OpTrascendenciaTributaria()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.OpTrascenTributaria, GetType(OpTrascendenciaTributaria.araba.SuministroLRCobrosMetalico))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.OpTrascenTributaria, GetType(OpTrascendenciaTributaria.bizkaia.SuministroLRCobrosMetalico))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.OpTrascenTributaria, GetType(OpTrascendenciaTributaria.gipuzkoa.SuministroLRCobrosMetalico))
                                Case Else
                                    Result = dtResultSuministro.OpTrascenTributaria
                            End Select
                        End If
                    Case enumSIITipoOperacion.Baja
                        Dim dt As New DataBajaIdentificadores(New String() {ID})
                        Dim dtResultSuministro As DataBajaCobrosMetalicoResult = ExpertisApp.ExecuteTask(Of DataBajaIdentificadores, DataBajaCobrosMetalicoResult)(AddressOf SIIControlEnvio.PrepararMensajeBajasCobrosMetalico, dt)
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.Log Is Nothing Then laLog = dtResultSuministro.Log
                        If Not dtResultSuministro Is Nothing AndAlso Not dtResultSuministro.RegsBajas Is Nothing Then
                            Dim controladorServicio As New ControladorServicio.OpTrascendenciaTributaria()
                            Select Case New SIIParametro().SIIHacienda
                                Case enumSIIHacienda.Araba
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.RegsBajas, GetType(OpTrascendenciaTributaria.araba.BajaLRCobrosMetalico))
                                Case enumSIIHacienda.Bizkaia
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.RegsBajas, GetType(OpTrascendenciaTributaria.bizkaia.BajaLRCobrosMetalico))
                                Case enumSIIHacienda.Gipuzkoa
                                    Result = controladorServicio.ConvertirRespuesta(dtResultSuministro.RegsBajas, GetType(OpTrascendenciaTributaria.gipuzkoa.BajaLRCobrosMetalico))
                                Case Else
                                    Result = dtResultSuministro.RegsBajas
                            End Select
                        End If
                End Select

        End Select

        ' The log is shown before the XML, and even when no message was produced, so preparation
        ' errors are visible on their own.
        If Not laLog Is Nothing Then
            Dim f As New frmMostrarLog
            Call f.Abrir(laLog.Errors, laLog.CreatedElements, "", False)
        End If

        ' The viewer receives either the converted object or the raw prepared one.
        If Not Result Is Nothing Then
            Dim f As New frmVisorXML
            f.AbrirFormulario(Result)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Merges r2 into r1 and returns r1, which is changed in place. Each created element of r2 is
    ''' added as a new CreateElement carrying only IDElement and NElement, and r2's table is merged
    ''' into r1's. Nothing is merged when r2.Log is Nothing, not even r2.dt, because the table merge
    ''' sits inside that check.
    ''' </summary>
    Public Function UnirResults(ByVal r1 As ServiciosSII.DataConsultaSIIResult, ByVal r2 As ServiciosSII.DataConsultaSIIResult) As ServiciosSII.DataConsultaSIIResult
        If Not r2.Log Is Nothing Then
            If r2.Log.CreatedElements.Length > 0 Then
                For Each objCreado As CreateElement In r2.Log.CreatedElements
                    ' Grows r1's array by one slot per incoming element, keeping the existing
                    ' items.
                    ReDim Preserve r1.Log.CreatedElements(r1.Log.CreatedElements.Length)

                    r1.Log.CreatedElements(r1.Log.CreatedElements.Length - 1) = New CreateElement
                    r1.Log.CreatedElements(r1.Log.CreatedElements.Length - 1).IDElement = objCreado.IDElement
                    r1.Log.CreatedElements(r1.Log.CreatedElements.Length - 1).NElement = objCreado.NElement
                Next
            End If

            If Not r2.dt Is Nothing Then
                ' DataTable.Merge adds r2's rows to r1.dt, matching rows by primary key when the
                ' table defines one.
                r1.dt.Merge(r2.dt)
            End If
        End If

        Return r1
    End Function

End Module
