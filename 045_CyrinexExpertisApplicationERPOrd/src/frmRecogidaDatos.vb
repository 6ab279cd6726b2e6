' Imports fixed-width work records from flat files into the production system through a Windows
' form. Pressing OK walks each capture-type row bound to GridDatos: it validates the source file,
' destination folder and log file, moves the source into the destination folder, deletes the
' source and semaphore files, saves each valid line as a new OFControl row, then renames the
' imported file with a day-month-year stamp. Progress and errors pass through CreateLogItem, which
' builds a two-level tree in TvLog and also accumulates the text in StrLog. That text is written
' to the row's log file once the row is finished. The form's Load event must fill the message
' table before any processing runs.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.[Global]

Public Class frmRecogidaDatos

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Declaracion de Variables"
    ''' <summary>
    ''' Keyed 0 to 9 by CargarMensajesLog; entries containing | are passed to ParseFormatString with
    ''' one value.
    ''' </summary>
    Dim MsnLogs As New Hashtable 'Coleccion de Mensajes de LOG.
    ''' <summary>
    ''' Text of the log for the current capture row; reset per row and written to that row's log
    ''' file.
    ''' </summary>
    Dim StrLog As String 'StrLog String con el contenido del Log.
    ''' <summary>
    ''' Index returned by TvLog.Nodes.Add for the latest top-level node, so level-1 entries attach
    ''' under it.
    ''' </summary>
    Dim mLastNode As Integer 'Almacena la última entrada de Log Principal.
    ''' <summary>
    ''' Exact character count a data line must have; IDIncidencia, the last field, reads indices 113
    ''' to 115, the final three of 116.
    ''' </summary>
    Const LONGLINEA As Long = 116&
#End Region

#Region "Generacion de Mensajes"
    ''' <summary>
    ''' Runs once from the Load event; a second call would add duplicate keys to the Hashtable and
    ''' fail.
    ''' </summary>
    Private Sub CargarMensajesLog()

        MsnLogs.Add(0, "Tipo De Captura |")
        MsnLogs.Add(1, "El Traspaso anterior no se ha procesado.")
        MsnLogs.Add(2, "La | es obligatoria.")
        MsnLogs.Add(3, "El | es obligatorio.")
        MsnLogs.Add(4, "No se ha especificado el fichero log.")
        MsnLogs.Add(5, "Linea | no procesada. Longitud incorrecta.")
        MsnLogs.Add(6, "Eliminando Fichero |.")
        MsnLogs.Add(7, "Accediendo al Archivo |.")
        MsnLogs.Add(8, "Se ha creado el Archivo |.")
        MsnLogs.Add(9, "Proceso Finalizado.")

    End Sub
#End Region

#Region "Iniciar Proceso de Captura"

    ''' <summary>
    ''' Handles one capture type per DataTable row, each ending with a "finished" child node and an
    ''' optional log-file write.
    ''' </summary>
    Private Sub RecogidaDedatos()

        Dim StrFicherodeLog As String = String.Empty 'Fichero de Registro.
        Dim StrFicheroOrigen As String
        Dim StrSemaforo As String
        Dim strFicheroInicial As String 'Fichero inicial.
        Dim StrFicheroDestino As String
        Dim StrRutaDestino As String = String.Empty

        Dim blnRepeatTLog As Boolean

        ' Local, so it resets on each click: the first log write of a run overwrites the file and
        ' later rows append to it.
        Dim blnFirstTime As Boolean 'Indica si debe abrir el Log por primera vez haciendo un StreamWriter.

        TvLog.Nodes.Clear()

        'Obtiene las Descripciones del Tipo de Captura.
        If Not GridDatos.DataSource Is Nothing Then

            Dim DtMovCaptura As DataTable = CType(GridDatos.DataSource, DataTable)

            If DtMovCaptura.Rows.Count > 0 Then
                Dim DrMovCaptura As DataRow
                For Each DrMovCaptura In DtMovCaptura.Select
                    'Para cada Tipo de Captura Obtenemos los Datos.

                    blnRepeatTLog = True
                    ' DBNull.Value.ToString is an empty string, so each row's log starts empty.
                    StrLog = DBNull.Value.ToString

                    ' Opens a new top-level node; all later level-1 items for this row nest under
                    ' it.
                    CreateLogItem(ParseFormatString(Now & " - [" & MensajeLog(0) & "]", DrMovCaptura("IDCaptura")), MsgBoxStyle.YesNo, 0)

                    'Rellenamos los Datos del Proceso.
                    StrFicheroOrigen = DrMovCaptura("FicheroOFControlOrigen") & DBNull.Value.ToString
                    StrFicheroDestino = DrMovCaptura("FicheroOFControlDestino") & DBNull.Value.ToString
                    StrSemaforo = DrMovCaptura("SemaforoOFControl") & DBNull.Value.ToString
                    StrFicherodeLog = DrMovCaptura("FicheroOFControlLog") & DBNull.Value.ToString

                    'Comprobaciones.        
                    If Len(StrFicherodeLog) = 0 Then
                        blnRepeatTLog = False
                        CreateLogItem(MensajeLog(4), MsgBoxStyle.Exclamation, 1)
                    Else
                        ' Si Existe el Fichero de Log en la Ruta                        
                        If Length(Dir(StrFicherodeLog)) = 0 Then
                            blnRepeatTLog = False
                            CreateLogItem("No se ha encontrado el Fichero: " & StrFicherodeLog, MsgBoxStyle.Exclamation, 1)
                        End If
                    End If

                    ' Checks run in order, and the first failure skips the import: source path,
                    ' destination path, source existence, destination folder, then a leftover file
                    ' of the same name.
                    If Len(StrFicheroOrigen) = 0 Then
                        CreateLogItem(ParseFormatString(MensajeLog(3), GridDatos.Columns("FicheroOFControlOrigen").Caption), MsgBoxStyle.AbortRetryIgnore, 1)
                    ElseIf Length(StrFicheroDestino) = 0 Then
                        CreateLogItem(ParseFormatString(MensajeLog(2), GridDatos.Columns("FicheroOFControlDestino").Caption), MsgBoxStyle.AbortRetryIgnore, 1)
                    ElseIf Not System.IO.File.Exists(StrFicheroOrigen) Then
                        CreateLogItem("No se ha encontrado el Fichero: " & StrFicheroOrigen, MsgBoxStyle.Critical, 1)
                    Else
                        ' Dir returns only the file name, which is joined to the destination
                        ' folder to form the target path.
                        strFicheroInicial = Dir(StrFicheroOrigen)
                        If Length(Dir(StrFicheroDestino, FileAttribute.Directory)) = 0 Then
                            CreateLogItem("No se ha encontrado el Fichero: " & StrFicheroDestino, MsgBoxStyle.Critical, 1)
                        Else
                            StrRutaDestino = StrFicheroDestino
                            ' A file with that name still in the destination means the earlier
                            ' transfer was not processed, so this row is refused rather than
                            ' overwritten.
                            If Length(Dir((StrRutaDestino & "\" & strFicheroInicial))) > 0 Then
                                CreateLogItem(MensajeLog(1), MsgBoxStyle.Critical, 1)
                            Else
                                'Esquema de trabajo

                                ImportarBonos(StrFicheroOrigen, StrSemaforo, StrRutaDestino & "\" & strFicheroInicial, StrFicherodeLog)


                            End If
                        End If
                    End If

                    CreateLogItem(Now & " - " & MensajeLog(9) & " - " & DrMovCaptura("IDCaptura"), MsgBoxStyle.Information, 1)


                    If blnRepeatTLog Then 'Actualizamos los Valores del Log.

                        If blnFirstTime Then
                            Dim Fic As New System.IO.StreamWriter(StrFicherodeLog, True)
                            Fic.WriteLine(StrLog)
                            Fic.Close()
                        Else
                            Dim Fic As New System.IO.StreamWriter(StrFicherodeLog, False)
                            blnFirstTime = True
                            Fic.WriteLine(StrLog)
                            Fic.Close()

                        End If

                    End If

                Next
                DtMovCaptura = Nothing

                ' Added at level 0, so it becomes a separate root after all capture rows.
                CreateLogItem(MensajeLog(9), MsgBoxStyle.Information, 0)
            End If
        End If


    End Sub

#End Region

#Region "Funciones Estandar"

#Region "Crear entrada en el Log"
    ''' <summary>
    ''' Nivel 0 adds a root node and an unindented log line; Nivel 1 adds a child of the last root
    ''' and a tab-indented line.
    ''' </summary>
    Private Sub CreateLogItem(ByVal StrText As String, ByVal MsgType As MsgBoxStyle, ByVal Nivel As Integer)
        Dim StrIcono As String = String.Empty
        StrLog &= IIf(Nivel = 0, StrText & vbCrLf, vbTab & StrText & vbCrLf)

        ' MsgBoxStyle only picks an icon index in the tree's image list; no message box is shown.
        Select Case MsgType

            Case MsgBoxStyle.YesNo
                StrIcono = 5

            Case MsgBoxStyle.Information
                StrIcono = 7

            Case MsgBoxStyle.OkOnly
                StrIcono = 4

            Case MsgBoxStyle.Critical
                StrIcono = 3

            Case MsgBoxStyle.Exclamation
                StrIcono = 6

            Case MsgBoxStyle.AbortRetryIgnore
                StrIcono = 2

        End Select

        If Nivel = 0 Then
            Dim NodeXX As New TreeNode
            NodeXX.Text = StrText
            NodeXX.ImageIndex = StrIcono
            NodeXX.SelectedImageIndex = StrIcono
            ' Tag holds the count before the add, so the third root node gets "N2".
            NodeXX.Tag = "N" & TvLog.GetNodeCount(False)
            mLastNode = TvLog.Nodes.Add(NodeXX) 'Almacena la última entrada de Log Principal.
            TvLog.ExpandAll()
        ElseIf Length(mLastNode) > 0 Then
            Dim Node As New TreeNode
            Node.Text = StrText
            Node.ImageIndex = StrIcono
            Node.SelectedImageIndex = StrIcono
            Node.Tag = ("N" & TvLog.Nodes(mLastNode).GetNodeCount(False))
            TvLog.Nodes(mLastNode).Nodes.Add(Node)
        End If

    End Sub
#End Region

#Region "Obtener los Mensajes del Log"
    ''' <summary>
    ''' Hashtable.Item returns Nothing for a key that was never added.
    ''' </summary>
    Private Function MensajeLog(ByVal Index As Integer) As String
        If Err.Number <> 0 Then Err.Clear()
        Return MsnLogs.Item(Index)
    End Function
#End Region

#End Region


    ''' <summary>
    ''' The StrLog parameter receives the log file path and hides the StrLog field only inside this
    ''' method; CreateLogItem still appends to the field.
    ''' </summary>
    Private Sub ImportarBonos(ByVal StrFicheroOrigen As String, _
                              ByVal StrSemaforo As String, _
                              ByVal StrFicheroDestino As String, _
                              ByVal StrLog As String)

        'Movemos el Fichero a su destino.
        FileCopy(StrFicheroOrigen, StrFicheroDestino)
        'Eliminamos el Origen.
        If Length(StrFicheroOrigen) > 0 Then
            ' The source is deleted only after FileCopy has returned, so the data always exists in
            ' at least one place.
            Kill(StrFicheroOrigen)
            CreateLogItem(ParseFormatString(MensajeLog(6), StrFicheroOrigen), MsgBoxStyle.OkOnly, 1)
        End If
        'Eliminamos el Semaforo.
        If Len(StrSemaforo) Then
            ' Any non-zero length counts as True here, so the semaphore is removed only when a
            ' path was given.
            Kill(StrSemaforo)
            CreateLogItem(ParseFormatString(MensajeLog(6), StrSemaforo), MsgBoxStyle.OkOnly, 1)

        End If

        Err.Clear()
        'Una vez copiado el fichero de Importación, empezamos el proceso de recogida de bonos.

        'Objeto Fichero a Traspasar.
        Dim ReadFiche As New IO.StreamReader(StrFicheroDestino)
        ' Line numbers start at 1 so that log messages match a text editor's numbering.
        Dim nLinea As Integer = 1
        CreateLogItem(ParseFormatString(MensajeLog(7), StrFicheroDestino), MsgBoxStyle.OkOnly, 1)
        Try
        Dim strLinea As String = ReadFiche.ReadLine
        While Not strLinea Is Nothing

            ProcesarLinea(strLinea, nLinea)

            strLinea = ReadFiche.ReadLine
            nLinea = nLinea + 1
        End While

        Finally
        ' In the Finally so the reader is released even if a line throws, before the rename needs
        ' the file.
        ReadFiche.Close() 'Cerramos el Fichero, ya que ha Terminado de importarlo.
        End Try

        'Renombramos el Fichero de Entrada para que deje de estar activo.
        RenombrarFichero(StrFicheroDestino)

    End Sub

    Private Sub ProcesarLinea(ByVal strLinea As String, ByVal nLinea As Integer)

        ' A line of any other length is logged and skipped; the rest of the file continues.
        If Length(strLinea) <> LONGLINEA Then
            CreateLogItem(ParseFormatString(MensajeLog(5), nLinea), MsgBoxStyle.Exclamation, 1)
        Else

            Dim OFC As New Cyrinex.Expertis.Business.Produccion.OFControl
            ' The row is built only when AddNew returns a table.
            Dim dtFField As DataTable = OFC.AddNew

            If Not dtFField Is Nothing Then
                With dtFField
                    Dim drBono As DataRow = dtFField.NewRow

                    ' Substring is zero-based, so start 1 with length 6 reads the second through
                    ' seventh characters.
                    AsignarValor(drBono, "IDOperario", nLinea, strLinea, 1, 6)
                    AsignarValor(drBono, "IDCentro", nLinea, strLinea, 7, 15)
                    AsignarValor(drBono, "FechaInicio", nLinea, strLinea, 22, 8)
                    AsignarValor(drBono, "HoraInicio", nLinea, strLinea, 30, 4)
                    AsignarValor(drBono, "FechaFin", nLinea, strLinea, 34, 8)
                    AsignarValor(drBono, "HoraFin", nLinea, strLinea, 42, 4)
                    AsignarValor(drBono, "IDOrden", nLinea, strLinea, 46, 12)
                    AsignarValor(drBono, "IDOperacion", nLinea, strLinea, 58, 6)
                    AsignarValor(drBono, "IDIncidencia", nLinea, strLinea, 113, 3)

                    .Rows.Add(drBono)
                End With

                ' From here on, errors in this call resume, so a failed Update is only logged and
                ' the next line still gets processed.
                On Error Resume Next
                OFC.Update(dtFField)

                If Err.Number <> 0 Then
                    CreateLogItem("No se han podido crear los registros en la Base de Datos.", MsgBoxStyle.Critical, 1)
                    Err.Clear()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads day from characters 0 to 1, month from 2 to 3 and year from 4 to 7, builds a Date,
    ''' then returns it converted back to a String.
    ''' </summary>
    Private Function ConvertirAFecha(ByVal StrFecha As String) As String

        Dim StrDia As String = StrFecha.Substring(0, 2)
        Dim StrMes As String = StrFecha.Substring(2, 2)
        Dim StrAnyo As String = StrFecha.Substring(4, 4)

        Dim Fecha As New Date(StrAnyo, StrMes, StrDia)

        Return Fecha

    End Function

    ''' <summary>
    ''' Inserts a colon after the first two digits, so "0930" becomes "09:30".
    ''' </summary>
    Private Function ConvertirAHora(ByVal StrHora As String) As String

        Dim StrHoras As String = StrHora.Substring(0, 2)
        Dim StrMinutos As String = StrHora.Substring(2, 2)

        Return (StrHoras & ":" & StrMinutos)

    End Function

    ''' <summary>
    ''' With On Error Resume Next, a short substring, invalid date or column error on one field is
    ''' logged with its line and field name, and the remaining fields are still assigned.
    ''' </summary>
    Private Sub AsignarValor(ByRef DrBono As DataRow, ByVal strFieldName As String, ByVal nLinea As Long, _
                            ByVal StrLinea As String, ByVal lngMidStart As Long, ByVal lngMidLen As Long)
        On Error Resume Next

        If strFieldName = "FechaInicio" OrElse strFieldName = "FechaFin" Then
            DrBono(strFieldName) = ConvertirAFecha(StrLinea.Substring(lngMidStart, lngMidLen))
        ElseIf strFieldName = "HoraInicio" OrElse strFieldName = "HoraFin" Then
            DrBono(strFieldName) = ConvertirAHora(StrLinea.Substring(lngMidStart, lngMidLen))
        Else
            DrBono(strFieldName) = StrLinea.Substring(lngMidStart, lngMidLen)
        End If

        If Err.Number <> 0 Then
            CreateLogItem("Línea " & nLinea & " - " & strFieldName & ": " & Err.Description, MsgBoxStyle.Critical, 1)
            Err.Clear()
        End If

    End Sub


    'Nombre: Renombrar Fichero
    'Procedimiento que renombra el fichero para que deje de estar activo en la Base de Datos.
    Private Sub RenombrarFichero(ByVal strFicheroDestino As String)

        Dim strExtension As String
        ' Keeps the name up to its first dot and adds the extension after the last dot, so
        ' "a.b.txt" becomes "a" plus the two-digit day, two-digit month, year and ".txt".
        If Length(Dir(strFicheroDestino)) > 0 Then
            Dim fiFichero As New IO.FileInfo(strFicheroDestino)
            Dim strNombre As String
            If fiFichero.Name.IndexOf(".") >= 0 Then
                strNombre = fiFichero.Name.Substring(0, fiFichero.Name.IndexOf("."))
            Else
                strNombre = fiFichero.Name
            End If


            strExtension = fiFichero.Extension

            If Length(strExtension) > 0 Then
                strNombre = strNombre & Format(Today.Day, "00") & Format(Today.Month, "00") & Today.Year & strExtension
            Else
                strNombre = strNombre & Format(Today.Day, "00") & Format(Today.Month, "00") & Today.Year
            End If


            ' An existing file with the stamped name, such as one from a second import on the same
            ' day, is left untouched and only reported.
            If Not System.IO.File.Exists(fiFichero.DirectoryName & "\" & strNombre) Then
                fiFichero.MoveTo(fiFichero.DirectoryName & "\" & strNombre)
                If Err.Number = 0 Then
                    CreateLogItem(ParseFormatString(MensajeLog(8), strNombre), MsgBoxStyle.OkOnly, 1)
                Else
                    CreateLogItem("No se ha podido Renombar el Fichero.", MsgBoxStyle.Critical, 1)
                    Err.Clear()
                End If
            Else
                CreateLogItem("El Fichero: " & strNombre & " ya existe en la Carpeta de Destino.", MsgBoxStyle.Critical, 1)
                Err.Clear()
            End If


        End If

    End Sub

    Private Sub FrmRecogidaDatos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        CargarMensajesLog()

    End Sub

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdOK.Click

        'Inicio del Proceso de Recogida de Datos.
        RecogidaDedatos()

    End Sub

    Private Sub CmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdCancel.Click
        ' Closes the form without running any capture.
        Me.Close()
    End Sub
End Class
