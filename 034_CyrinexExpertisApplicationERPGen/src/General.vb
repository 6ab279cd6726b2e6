' Generates declaration files. ProcessGenFichero runs the business generation on another thread
' behind a progress form. ComprobarExistenciaFichero settles a clash with an existing file by
' asking the user, and CrearFicheroFich or CrearFicheroImpresion call CrearFichero to write the
' file as positional or delimited text, or as post-processed XML, with a log file beside text
' output. GenerarHistorial records the result as a new declaration, while the remaining helpers
' fill the parameter grid for a model and gather IVA declaration years and numbers. Option Compare
' Text makes "=" string comparisons here case-insensitive, but not .NET methods such as Contains
' or Replace.
Option Compare Text

#Region "Imports"

Imports System.IO
Imports System.Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Ficheros.FicherosModeloDetalle
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo



#End Region

#Region "   Notes"

' Descripcion           : Clase que contine toda la logica del proceso de generacion de fichero
#End Region

Public Class General

    ''' <summary>
    ''' Wraps StDatos in a one-element object array so FrmProgresoProceso.Start can pass it as the
    ''' single argument of GenerarFicheroBusiness, and returns the EstDatosFichero that routine
    ''' produced.
    ''' </summary>
    Public Shared Function ProcessGenFichero(ByVal StDatos As EstFinalDataFile) As EstDatosFichero

        Dim F As New Business.Ficheros.FicherosModeloDetalle
        Dim StDatosFichero As New EstDatosFichero

        Dim Msj As String = "El Fichero se está generando, el proceso tardará unos minutos."
        Dim Text As String = "Proceso de Generación de Fichero"

        ' The private delegate at the end of the class fixes the signature, one EstFinalDataFile
        ' in and one EstDatosFichero out, so only a routine of that shape binds here.
        Dim RutinaGenerar As New GenerarFicheroModelo(AddressOf GenerarFicheroBusiness)
        Dim Frm As New FrmProgresoProceso()

        'Para que se ejecute en otro hilo el proceso de generacion del fichero primeramente instanciamos la clase 
        'FrmProgresoProceso PasamosComo parametros la tarea que va a realizar en nuestro caso la Funcion GenerarFicheroBusiness
        'luego los parametros de entrada que necesita en el anterior caso que necesitaba un string, aqui un estructura estDatos
        StDatosFichero = Frm.Start(RutinaGenerar, New Object() {StDatos}, Msj, Text)

        Return StDatosFichero

    End Function

    'Comentarios      : llamada a la logica de negocio del proceso de generación del fichero
    Private Shared Function GenerarFicheroBusiness(ByVal EstDatos As EstFinalDataFile) As EstDatosFichero
        Dim StDatosFichero As EstDatosFichero
        ' ExecuteTask takes the business method and its single argument and returns its typed
        ' result, here the data and target name of the file to write.
        StDatosFichero = ExpertisApp.ExecuteTask(Of EstFinalDataFile, EstDatosFichero)(AddressOf FicherosModeloDetalle.GenerarFicheroModelo, EstDatos)
        Return StDatosFichero
    End Function

    'Comentarios      : llamada a la logica de negocio del proceso de generación del fichero
    '                   Si existe el fichero lo borra o pregunta por un nuevo nombre
    Public Shared Function ComprobarExistenciaFichero(ByRef StDatosFichero As EstDatosFichero, ByVal StDatos As EstFinalDataFile) As Boolean
        ' Folder and name are joined with a backslash, the same way CrearFichero joins them, so
        ' the check and the write refer to the same path. When no file exists, the function
        ' returns True at once.
        If IO.File.Exists(StDatosFichero.StrRutaFichero + "\" + StDatosFichero.StrFichero) Then

            Dim oFrmNombreFichero As FrmNombreFichero
            ' Yes deletes the existing file and returns True. No offers a dialog for another name
            ' in the same folder.
            If (ExpertisApp.GenerateMessage("El Fichero ya existe. ¿Desea sobreescribir el fichero existente?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
                IO.File.Delete(StDatosFichero.StrRutaFichero + "\" + StDatosFichero.StrFichero)
                Return True
            Else
                oFrmNombreFichero = New FrmNombreFichero()

                oFrmNombreFichero.RutaFichero = StDatosFichero.StrRutaFichero

                If oFrmNombreFichero.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' StDatosFichero is ByRef, so the new name reaches the caller and is the one
                    ' CrearFichero later writes.
                    StDatosFichero.StrFichero = oFrmNombreFichero.NombreFichero
                    'Ponemos la extencion para que el comprobarExistencia detecte si existe
                    If (StDatos.IDTipoFichero = "390") Then
                        ' Only type "390" gets the extension appended, so "resumen" becomes
                        ' "resumen.xml". Every other type keeps the name exactly as typed.
                        StDatosFichero.StrFichero &= ".xml"
                    End If
                    Return True
                Else
                    ' After this message, execution leaves the If without a Return, so the
                    ' function yields the Boolean default False and the caller knows the user
                    ' cancelled.
                    ExpertisApp.GenerateMessage("Se ha cancelado la generación del Fichero.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Passes both structures together in a DataAltaDeclaracion to
    ''' FicherosModeloDeclaracion.AltaDeclaracion through ExecuteTask. With BlnMostrarQ False,
    ''' nothing is shown to the user afterwards.
    ''' </summary>
    Public Shared Sub GenerarHistorial(ByVal StDatosFichero As EstDatosFichero, ByVal StDatos As EstFinalDataFile, Optional ByVal BlnMostrarQ As Boolean = True)
        Dim F As New Business.Ficheros.FicherosModeloDeclaracion
        Dim DDH As New Business.Ficheros.FicherosModeloDeclaracion.DataAltaDeclaracion
        DDH.EstDatos = StDatosFichero
        DDH.EstDatosF = StDatos
        ExpertisApp.ExecuteTask(Of Business.Ficheros.FicherosModeloDeclaracion.DataAltaDeclaracion)(AddressOf Business.Ficheros.FicherosModeloDeclaracion.AltaDeclaracion, DDH)

        If BlnMostrarQ Then
            ' The "|" is a placeholder that GenerateMessage fills with the trailing argument, here
            ' vbNewLine, which splits the text into two lines.
            If (ExpertisApp.GenerateMessage("Se ha generado una nueva declaración en el historial.|" & _
                                        "¿Desea ver el listado de declaraciones generadas para este modelo?", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine) = Windows.Forms.DialogResult.Yes) Then
                ' Opens the declaration maintenance form filtered to the declarations whose
                ' IDModelo equals the file type being generated.
                ExpertisApp.OpenForm("MNTOFICHDECLA", New FilterItem("IDModelo", FilterOperator.Equal, StDatos.IDTipoFichero), Nothing, Nothing)
            End If
        End If
    End Sub

    ' Comentarios       : Llamada a la logica de negocio para crear el fichero
    '                     y al error de creación si hubiera
    Public Shared Function CrearFicheroFich(ByVal StDatosFichero As EstDatosFichero, ByVal StDatos As EstFinalDataFile, Optional ByVal MostrarMsg As Boolean = True) As Boolean
        Dim SrtError As String

        ' CrearFichero catches its own exceptions and returns their message, so an empty string is
        ' the only success signal.
        SrtError = CrearFichero(StDatosFichero, StDatos.TipoSalida)

        If SrtError.Length = 0 Then

            If MostrarMsg Then
                ' The file name fills the "|" placeholder of the message.
                ExpertisApp.GenerateMessage("El Fichero: | se generó correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information, StDatosFichero.StrFichero)
            End If

            ' Returns True on success whether or not the message was shown, and False after the
            ' warning.
            Return True
        Else
            ExpertisApp.GenerateMessage("Ocurrió un problema en la Generación del fichero: |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, SrtError)
            Return False
        End If

    End Function

    ' Comentarios       : Llamada a la logica de negocio para imprimir el fichero
    Public Shared Function CrearFicheroImpresion(ByVal StDatosFichero As EstDatosFichero, ByVal StDatos As EstFinalDataFile, ByVal StConfImpresion As EstConfFichero) As Boolean
        Dim strError As String
        ' Uses the same creation step as CrearFicheroFich, so printing only starts once the
        ' physical file exists.
        strError = CrearFichero(StDatosFichero, StDatos.TipoSalida)
        If strError.Length = 0 Then
            Dim F As New Business.Ficheros.FicherosModeloDetalle
            ' Packs folder, file name and print configuration into the argument that
            ' ImprimirFicheroDeclaracion expects.
            Dim DatosImpresion As New Business.Ficheros.FicherosModeloDetalle.DataImprimirFichDecla(StDatosFichero.StrRutaFichero, StDatosFichero.StrFichero, StConfImpresion)

            If ExpertisApp.ExecuteTask(Of DataImprimirFichDecla, Boolean)(AddressOf ImprimirFicheroDeclaracion, DatosImpresion) Then
                ExpertisApp.GenerateMessage("El Fichero se Imprimió Correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' On a printing failure, the program offers Errores.txt from the same folder as
                ' the generated file. ProcessStartInfo with a bare path opens it in the program
                ' associated with .txt files.
                Dim StrFileError As String = StDatosFichero.StrRutaFichero + "\Errores.txt"
                If ExpertisApp.GenerateMessage("Ocurrió un problema en la impresión del fichero.|" & _
                    "¿Desea Abrir el Fichero de Errores?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine) = Windows.Forms.DialogResult.Yes Then
                    Dim psi As New ProcessStartInfo(StrFileError)
                    System.Diagnostics.Process.Start(psi)
                End If
            End If

            ' Returns True whenever the file was created, even if printing failed. False means
            ' only that creation failed.
            Return True
        Else
            ExpertisApp.GenerateMessage("Ocurrió un problema en la Generación del fichero: |.", MessageBoxButtons.OK, MessageBoxIcon.Warning, strError)
            Return False
        End If
    End Function

    'Comentarios     : Crea el fichero físico con los datos pasados
    Public Shared Function CrearFichero(ByVal StDatos As EstDatosFichero, Optional ByVal TipoSalida As enumTipoSalidaFicheroDeclaracion = 0) As String
        ' Ends as String.Empty when the Try block completes, or as the exception message when it
        ' fails, so callers never receive Nothing.
        Dim StrMsgError As String
        Dim FileInf As FileInfo
        Dim StrNombreFichero As String
        ' Starts as Nothing so the Catch can tell whether a text writer was opened before it tries
        ' to close it.
        Dim stwFicheroTexto As StreamWriter = Nothing


        Try
            StrNombreFichero = StDatos.StrRutaFichero + "\" + StDatos.StrFichero
            FileInf = New FileInfo(StrNombreFichero)
            ' Creates the whole missing folder tree, so a new output folder needs no separate
            ' preparation.
            If Not Directory.Exists(FileInf.DirectoryName) Then Directory.CreateDirectory(FileInf.DirectoryName)

            ' Any TipoSalida not matched by these cases writes nothing and still returns an empty
            ' string.
            Select Case TipoSalida
                Case enumTipoSalidaFicheroDeclaracion.Posicional, enumTipoSalidaFicheroDeclaracion.Delimitado
                    ' Append is False, so an existing file is overwritten. ASCII encoding writes
                    ' each character outside 7-bit ASCII as "?".
                    stwFicheroTexto = New StreamWriter(StrNombreFichero, False, Encoding.ASCII)

                    Dim CntVariables As Integer

                    ' Counts rows whose Linea holds the marker. The text is upper-cased first
                    ' because String.Contains ignores Option Compare Text. A DBNull Linea makes
                    ' CStr throw, and the exception message comes back as the error.
                    CntVariables = (From DrFind As DataRow In StDatos.DtDatos.Rows _
                                           Where (CStr(DrFind("Linea")).ToUpper.Contains("#VARIABLE#")) _
                                           Select DrFind).ToList().Count()

                    ' Without a marker, every row is written in order and followed by its row
                    ' delimiter.
                    If CntVariables <= 0 Then

                        For Each row As DataRow In StDatos.DtDatos.Select
                            If TipoSalida = enumTipoSalidaFicheroDeclaracion.Delimitado AndAlso StDatos.DataDelim.IDDelCol <> enumFichDelimCol.Ninguno Then
                                ' For delimited output with a column delimiter, the last character
                                ' of each line is dropped, so "A;B;" becomes "A;B". The change is
                                ' made in DtDatos itself. An empty Linea gives Left a negative
                                ' length, which throws and ends as the returned error.
                                row("Linea") = Left(CStr(row("Linea")), CStr(row("Linea")).Length - 1)
                            End If

                            ' A row whose delimiter value matches no case hits Case Else and is
                            ' not written at all.
                            Select Case StDatos.DataDelim.IDDelFila
                                Case enumFichDelimFila.Barra_diagonal_
                                    stwFicheroTexto.Write(row("Linea") & "/")
                                Case enumFichDelimFila.Retorno_y_avance_de_carro_CR_LF
                                    stwFicheroTexto.Write(row("Linea") & Chr(13) + Chr(10))
                                Case enumFichDelimFila.Retorno_de_carro_CR
                                    stwFicheroTexto.Write(row("Linea") & Chr(13))
                                Case enumFichDelimFila.Avance_de_carro_LF
                                    stwFicheroTexto.Write(row("Linea") & Chr(10))
                                Case enumFichDelimFila.Punto_y_coma
                                    stwFicheroTexto.Write(row("Linea") & ";")
                                Case enumFichDelimFila.Tabulador
                                    stwFicheroTexto.Write(row("Linea") & Chr(9))
                                Case enumFichDelimFila.Ninguno
                                    stwFicheroTexto.Write(row("Linea"))
                                Case Else

                            End Select
                        Next
                    Else
                        Dim strDelimitadorLinea As String = String.Empty
                        ' The same row-delimiter mapping as above, stored once as a string. An
                        ' unmatched value leaves it empty, so rows are joined with nothing between
                        ' them.
                        Select Case StDatos.DataDelim.IDDelFila
                            Case enumFichDelimFila.Barra_diagonal_
                                strDelimitadorLinea = "/"
                            Case enumFichDelimFila.Retorno_y_avance_de_carro_CR_LF
                                strDelimitadorLinea = vbCrLf
                            Case enumFichDelimFila.Retorno_de_carro_CR
                                strDelimitadorLinea = vbCr
                            Case enumFichDelimFila.Avance_de_carro_LF
                                strDelimitadorLinea = vbLf
                            Case enumFichDelimFila.Punto_y_coma
                                strDelimitadorLinea = ";"
                            Case enumFichDelimFila.Tabulador
                                strDelimitadorLinea = Chr(9)
                        End Select

                        'El fichero tiene variable
                        If StDatos.DtDatos.Rows.Count > 0 Then
                            Dim strCabecera As String = String.Empty
                            Dim strLineas As String = String.Empty
                            ' Rows before the first marker row are written with the delimiter. The
                            ' marker row becomes the template, and every row after it is
                            ' concatenated with no delimiter into strLineas. Example: rows "H1",
                            ' "X#VARIABLE#Y", "a", "b" produce "H1" plus delimiter, then "XabY"
                            ' plus delimiter.
                            For intNum As Integer = 0 To StDatos.DtDatos.Rows.Count - 1
                                If CStr(StDatos.DtDatos(intNum).Item("Linea")).ToUpper.Contains("#VARIABLE#") Then
                                    strCabecera = StDatos.DtDatos.Rows(intNum).Item("Linea")
                                    For intCount As Integer = intNum + 1 To StDatos.DtDatos.Rows.Count - 1
                                        strLineas &= StDatos.DtDatos.Rows(intCount).Item("Linea")
                                    Next
                                    ' Only the first marker row is used as a template; later
                                    ' marker rows are treated as plain content of the variable
                                    ' block.
                                    Exit For
                                Else
                                    stwFicheroTexto.Write(StDatos.DtDatos.Rows(intNum).Item("Linea") & strDelimitadorLinea)
                                End If
                            Next
                            If strLineas.Length > 0 Then
                                strCabecera = strCabecera.Replace("#VARIABLE#", strLineas)
                            Else
                                strCabecera = strCabecera.Replace("#VARIABLE#", String.Empty)
                            End If

                            stwFicheroTexto.Write(strCabecera & strDelimitadorLinea)
                        Else
                            stwFicheroTexto.Write(StDatos.DtDatos.Rows(0).Item("Linea") & strDelimitadorLinea)
                        End If

                    End If


                    ' The text file is closed before the log is written, and only the text
                    ' branches produce a log.
                    stwFicheroTexto.Close()

                    ' Writes the log beside the data file, named by GetNameFicheroLog.
                    CrearFicheroLog(StDatos, StrNombreFichero)

                Case enumTipoSalidaFicheroDeclaracion.Electronico
                    Dim strLinea As String
                    Dim FileName As FileStream

                    FileName = New FileStream(StrNombreFichero, FileMode.Create)
                    ' The XML bytes are first written unchanged, then read back as text so they
                    ' can be edited as a string before the final write.
                    FileName.Write(StDatos.XmlDoc, 0, StDatos.XmlDoc.Length)
                    FileName.Close()
                    Dim bwrdReader As IO.StreamReader
                    bwrdReader = New IO.StreamReader(StrNombreFichero)
                    strLinea = bwrdReader.ReadToEnd()
                    bwrdReader.Close()

                    Dim Filtro As New Filter
                    Dim dtParam As DataTable
                    Dim BusinessP As New Business.Ficheros.FicherosModeloDetalle

                    Dim Posicion As Integer
                    ' Reads IDTipoFichero from the first data row, so DtDatos needs at least one
                    ' row. With none, the index exception is returned as the error message.
                    Filtro.Add("IDTipoFichero", FilterOperator.Equal, StDatos.DtDatos.Rows(0).Item("IDTipoFichero"))
                    Filtro.Add("Tipo", FilterOperator.Equal, 23)
                    dtParam = BusinessP.Filter(Filtro)
                    If Not dtParam Is Nothing AndAlso dtParam.Rows.Count > 0 Then
                        ' Detail rows of Tipo 23 name a tag in NombreCampo. Their Expresion is
                        ' inserted inside the first opening tag with that name.
                        Posicion = strLinea.IndexOf("<" & dtParam.Rows(0).Item("NombreCampo") & ">", 0)
                        If Posicion >= 0 AndAlso Length(dtParam.Rows(0).Item("Expresion")) > 0 Then
                            ' Moves from "<" to the closing ">". For "<Raiz>" found at position p,
                            ' p plus 4 plus 1 is the ">", so Expresion a="1" yields <Raiz a="1">.
                            Posicion += Len(dtParam.Rows(0).Item("NombreCampo")) + 1
                            strLinea = strLinea.Insert(Posicion, " " & dtParam.Rows(0).Item("Expresion"))
                        End If
                    End If

                    Filtro.Clear()
                    Filtro.Add("IDTipoFichero", FilterOperator.Equal, StDatos.DtDatos.Rows(0).Item("IDTipoFichero"))
                    Filtro.Add("Tipo", FilterOperator.Equal, 29)
                    dtParam = BusinessP.Filter(Filtro)
                    If Not dtParam Is Nothing AndAlso dtParam.Rows.Count > 0 Then
                        ' With a Tipo 29 row, its Expresion goes at fixed index 19, just after
                        ' <?xml version="1.0" when the text starts with that declaration.
                        ' Otherwise the EncodingXML general parameter, when set, goes at the same
                        ' index.
                        strLinea = strLinea.Insert(19, " " & dtParam.Rows(0).Item("Expresion"))
                    Else
                        Dim BusParam As New FicheroParametros
                        Dim dtEncoding As DataTable = BusParam.Filter
                        If Not dtEncoding Is Nothing AndAlso dtEncoding.Rows.Count > 0 AndAlso Length(dtEncoding.Rows(0).Item("EncodingXML")) > 0 Then
                            strLinea = strLinea.Insert(19, " " & dtEncoding.Rows(0).Item("EncodingXML"))
                        End If
                    End If
                    If strLinea.Contains("<->") Then
                        ' Removes the opening and closing tags of elements named "-" and keeps
                        ' their content in place.
                        strLinea = strLinea.Replace("<->", "")
                        strLinea = strLinea.Replace("</->", "")
                    End If

                    If strLinea.Contains("Facturae") Then
                        ' Any occurrence of "Facturae" triggers a rename of the root element's
                        ' opening and closing tags to the fe: prefix.
                        strLinea = strLinea.Replace("<Facturae ", "<fe:Facturae ")
                        strLinea = strLinea.Replace("</Facturae>", "</fe:Facturae>")
                    End If

                    File.Delete(StrNombreFichero)
                    Dim sw As FileStream
                    sw = File.Create(StrNombreFichero)
                    sw.Close()

                    'Write DocXML into file
                    stwFicheroTexto = New StreamWriter(StrNombreFichero)
                    stwFicheroTexto.Write(strLinea)
                    stwFicheroTexto.Close()

            End Select

            StrMsgError = String.Empty

        Catch ex As Exception
            StrMsgError = ex.Message
            ' Only the text writer is closed here. The error message is returned instead of
            ' rethrowing.
            If Not stwFicheroTexto Is Nothing Then stwFicheroTexto.Close()
        End Try

        Return StrMsgError
    End Function

    'Comentarios      : Crea el fichero físico de Log
    Public Shared Sub CrearFicheroLog(ByVal StDatos As EstDatosFichero, ByVal NombreFicheroNoLog As String)

        ' A log file is written only when there is data with a log object holding at least one
        ' entry.
        If Not StDatos Is Nothing AndAlso Not StDatos.Log Is Nothing AndAlso StDatos.Log.List.Count > 0 Then
            Dim NameFichLog As String = GetNameFicheroLog(NombreFicheroNoLog)
            If Length(NameFichLog) > 0 Then
                If IO.File.Exists(NameFichLog) Then
                    IO.File.Delete(NameFichLog)
                End If

                ' Each description is cut or padded to 150 characters so the values line up. A
                ' description of 140 characters gets 10 spaces, and one of 200 characters is cut
                ' to 150.
                Dim NUML As Integer = 150

                ' Encoding.Default is the system ANSI code page on the .NET Framework, unlike the
                ' ASCII used for the data file.
                Dim stwFicheroTexto As New StreamWriter(NameFichLog, False, System.Text.Encoding.Default)

                For Each oLogData As DataFicheroTextoInfo In StDatos.Log.List
                    Dim StrLine As String = String.Empty
                    ' Appending String.Empty turns a Nothing description into an empty string
                    ' before Left and Length work on it.
                    StrLine = Left(oLogData.Descripcion & String.Empty, NUML)
                    If NUML - Length(oLogData.Descripcion & String.Empty) > 0 Then
                        StrLine &= Space(NUML - Length(oLogData.Descripcion & String.Empty))
                    End If
                    ' Replacing a space with vbTab is just a tab, which separates the padded
                    ' description from the translated "Valor: " label and the value.
                    StrLine &= Replace(Space(1), Space(1), vbTab) _
                                           & ExpertisApp.Traslate("Valor: ") & oLogData.Valor & String.Empty

                    stwFicheroTexto.WriteLine(StrLine)
                Next
                stwFicheroTexto.Close()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Keeps the folder and swaps the extension for "_log.txt", so "Salida\M303.txt" becomes
    ''' "Salida\M303_log.txt". An empty name returns Nothing, and CrearFicheroLog then skips the
    ''' log.
    ''' </summary>
    Public Shared Function GetNameFicheroLog(ByVal NombreFicheroNoLog As String) As String
        If Length(NombreFicheroNoLog) > 0 Then
            Dim StrName As String

            Dim StrDir As String = IO.Path.GetDirectoryName(NombreFicheroNoLog)
            Dim StrNameFichWOExtension As String = IO.Path.GetFileNameWithoutExtension(NombreFicheroNoLog)

            StrName = StrDir & "\" & StrNameFichWOExtension & "_log.txt"

            Return StrName
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the default fiscal year for 1 January of IntYear from
    ''' EjercicioContable.Predeterminado, and only when accounting is enabled. With Filtrar, the
    ''' model must also have detail rows of Tipo 0. Every other case returns an empty string.
    ''' </summary>
    Public Shared Function CargarEjercicio(ByVal IntYear As Integer, ByVal StrIDModelo As String, Optional ByVal Filtrar As Boolean = True) As String
        Dim oPar As New Parametro()
        If oPar.Contabilidad() = True Then
            If Filtrar Then
                Dim dtEjercicios As DataTable
                Dim fEjercicio As New Filter
                fEjercicio.Add("IDTipoFichero", FilterOperator.Equal, StrIDModelo)
                fEjercicio.Add("Tipo", FilterOperator.Equal, 0)
                dtEjercicios = New FicherosModeloDetalle().Filter(fEjercicio)
                If Not dtEjercicios Is Nothing AndAlso dtEjercicios.Rows.Count > 0 Then
                    ' New DateTime throws for a year outside 1 to 9999, so IntYear has to be a
                    ' real year.
                    Dim fechaEjercicio As New DateTime(IntYear, 1, 1)
                    Return ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, fechaEjercicio)
                Else
                    Return String.Empty
                End If
            Else
                Dim fechaEjercicio As New DateTime(IntYear, 1, 1)
                Return ExpertisApp.ExecuteTask(Of DateTime, String)(AddressOf EjercicioContable.Predeterminado, fechaEjercicio)
            End If
        Else
            Return String.Empty
        End If
    End Function

    'Crear las columnas visibles con los datos de parametros 
    Public Shared Sub ComponerDatos(ByVal StrIDModelo As String, ByRef GridForm As Grid)

        Dim dtOut As DataTable = (New FicheroParametros()).Filter()

        If Not dtOut Is Nothing AndAlso dtOut.Rows.Count > 0 Then
            Dim Cols As DataColumn

            ' Every parameter column is added hidden. FiltrarDatosModelo later reveals only those
            ' the model uses.
            For Each Cols In dtOut.Columns
                GridForm.Columns.Add(Cols.ColumnName, Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.TextBox)
                GridForm.Columns(GridForm.Columns.Count - 1).Visible = False
            Next

            'cargamos los datos del AppConfig en caso de Expertis SAAS
            Dim OParam As New Parametro
            ' In SaaS mode, only empty fields of the first parameter row are filled from company
            ' data. The company Cif serves as both declarant and representative NIF.
            If OParam.ExpertisSAAS Then
                Dim DtEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)
                If Not DtEmpresa Is Nothing AndAlso DtEmpresa.Rows.Count > 0 Then
                    If Length(dtOut.Rows(0).Item("NIFDeclarante")) = 0 Then
                        dtOut.Rows(0).Item("NIFDeclarante") = DtEmpresa.Rows(0).Item("Cif")
                    End If

                    If Length(dtOut.Rows(0).Item("RazonSocialDeclarante")) = 0 Then
                        dtOut.Rows(0).Item("RazonSocialDeclarante") = DtEmpresa.Rows(0).Item("DescEmpresa")
                    End If

                    If Length(dtOut.Rows(0).Item("TelefonoContacto")) = 0 Then
                        dtOut.Rows(0).Item("TelefonoContacto") = DtEmpresa.Rows(0).Item("Telefono")
                    End If

                    If Length(dtOut.Rows(0).Item("NIFRepresentante")) = 0 Then
                        dtOut.Rows(0).Item("NIFRepresentante") = DtEmpresa.Rows(0).Item("Cif")
                    End If
                Else
                    ExpertisApp.GenerateMessage("No se han configurado los datos de Datos Empresa.|Por favor, revise la configuración.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                End If
            End If

            ' The grid is bound before filtering because FiltrarDatosModelo may clear DataSource
            ' again.
            GridForm.DataSource = dtOut

            ' Filtrar datos para modelo
            FiltrarDatosModelo(StrIDModelo, GridForm)
        End If

    End Sub

    ''' <summary>
    ''' Detail rows of Tipo 9 list the parameter columns a model uses. A row without a matching grid
    ''' column is ignored.
    ''' </summary>
    Public Shared Sub FiltrarDatosModelo(ByVal StrIDModelo As String, ByRef GridForm As Grid)
        Dim Filtro As New Filter
        Dim dtDeclaOut As DataTable
        Filtro.Add("IDTipoFichero", FilterOperator.Equal, StrIDModelo)
        Filtro.Add("Tipo", FilterOperator.Equal, 9)
        dtDeclaOut = New FicherosModeloDetalle().Filter(Filtro)

        If Not dtDeclaOut Is Nothing AndAlso dtDeclaOut.Rows.Count > 0 Then
            For Each oFicheroDetalle As DataRow In dtDeclaOut.Select()
                Dim BlnEncontrado As Boolean = False

                Dim StrCampo As String = CStr(oFicheroDetalle("Expresion"))
                ' Expresion holds a column name in braces, so "{NIFDeclarante}" becomes
                ' "NIFDeclarante" before it is compared with column keys.
                StrCampo = StrCampo.Replace("{", "")
                StrCampo = StrCampo.Replace("}", "")

                For Each gridCol As Janus.Windows.GridEX.GridEXColumn In GridForm.Columns
                    ' Under Option Compare Text this comparison ignores case, so "nifdeclarante"
                    ' also matches the column.
                    If StrCampo = gridCol.Key Then
                        BlnEncontrado = True
                        Exit For
                    End If
                Next

                If BlnEncontrado Then
                    GridForm.Columns(StrCampo).Visible = True
                End If
            Next

            ' The output type of the first detail row decides whether the EncodingXML column is
            ' shown, so all rows are taken to share it.
            If dtDeclaOut.Rows(0).Item("TipoSalida") = CInt(enumTipoSalidaFicheroDeclaracion.Electronico) Then
                GridForm.Columns("EncodingXML").Visible = True
            End If
        Else
            ' A model with no Tipo 9 rows uses no parameters, so the grid is left unbound and
            ' shows no data.
            GridForm.DataSource = Nothing
        End If
    End Sub

#Region "Get Facturacion electronica"

    ''' <summary>
    ''' Merges purchase and sales IVA data into distinct years and distinct year and number pairs.
    ''' Purchase rows are processed first.
    ''' </summary>
    Public Shared Function GetAnioPeriodoDeclaracionIVA(Optional ByVal AnioDeclaracion As Integer = -1) As DataDeclaraciones
        Dim Resul As New DataDeclaraciones
        Resul.AniosDeclaraciones = New DataTable()
        Resul.AniosDeclaraciones.Columns.Add("Año", GetType(Integer))
        'Add the PK
        Resul.AniosDeclaraciones.PrimaryKey = New DataColumn() {Resul.AniosDeclaraciones.Columns(0)}

        Resul.NDeclaraciones = New DataTable()
        Resul.NDeclaraciones.Columns.Add("Año", GetType(Integer))
        Resul.NDeclaraciones.Columns.Add("Numero", GetType(Integer))

        Dim dtDeclaraciones As DataTable
        dtDeclaraciones = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.Ficheros.FicherosModelo.ObtenerDatosDeclaracionIVACompra, Nothing)

        Dim dr As DataRow
        For Each dr In dtDeclaraciones.Rows
            CompletarDatosDeclaraciones(Resul, dr, AnioDeclaracion)
        Next

        dtDeclaraciones = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.Ficheros.FicherosModelo.ObtenerDatosIVAVenta, Nothing)

        For Each dr In dtDeclaraciones.Rows
            CompletarDatosDeclaraciones(Resul, dr, AnioDeclaracion)
        Next

        Return Resul
    End Function

    ''' <summary>
    ''' Rows with an empty year are skipped. decl is a class reference, so rows added here are
    ''' visible to the caller even though it is passed ByVal.
    ''' </summary>
    Private Shared Sub CompletarDatosDeclaraciones(ByVal decl As General.DataDeclaraciones, ByVal dr As DataRow, Optional ByVal AnioDeclaracion As Integer = -1)
        If Length(dr("AñoDeclaracionIVA")) > 0 Then
            If Not decl.AniosDeclaraciones.Rows.Contains(dr("AñoDeclaracionIVA")) Then
                Dim rowdecla As DataRow = decl.AniosDeclaraciones.NewRow()
                rowdecla("Año") = dr("AñoDeclaracionIVA")
                decl.AniosDeclaraciones.Rows.Add(rowdecla)
            End If

            If Length(dr("NDeclaracionIVA")) > 0 Then
                ' NDeclaraciones has no key, so duplicates are detected with a filter expression.
                ' For year Y and number 4 it reads "Año = Y AND Numero = 4", which relies on both
                ' values being numeric.
                Dim row() As DataRow = decl.NDeclaraciones.Select("Año = " & dr("AñoDeclaracionIVA") & " AND Numero = " & dr("NDeclaracionIVA"))
                If row.Length <= 0 Then
                    Dim rowNdecla As DataRow = decl.NDeclaraciones.NewRow()
                    rowNdecla("Año") = dr("AñoDeclaracionIVA")
                    rowNdecla("Numero") = dr("NDeclaracionIVA")
                    decl.NDeclaraciones.Rows.Add(rowNdecla)

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Holds the two result tables. The Friend fields are reachable only within this assembly.
    ''' </summary>
    Public Class DataDeclaraciones
        Friend AniosDeclaraciones As DataTable
        Friend NDeclaraciones As DataTable
    End Class

#End Region

    ''' <summary>
    ''' Gives ProcessGenFichero a typed reference to GenerarFicheroBusiness to hand to the progress
    ''' form.
    ''' </summary>
    Private Delegate Function GenerarFicheroModelo(ByVal EstDatos As EstFinalDataFile) As EstDatosFichero

End Class
