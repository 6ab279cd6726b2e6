' Imports a set of EDI order text files from a directory and reports the outcome. LeerFichero
' opens up to four readers (header, lines and their two observation files) into an
' infoLecturaFicheros. GetDatosFichero turns each open reader into a string array through
' RecuperarDatosFichero, and the resulting dataFicheros is handed to the EDI reading task. On the
' branch that archives, MoverFicherosProcesados closes each reader before moving its file into the
' copy directory under a GetFecha stamp, and history records are then updated. BorrarAnterior
' clears earlier EDI header and line records, and TratarLog shows a process log in a modal grid.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.EDI
Imports System.IO


Friend Module General

#Region "Constantes"

    ''' <summary>
    ''' Base file names; each is joined to the source directory and given the extension below, so
    ''' cabped becomes cabped.txt.
    ''' </summary>
    Private Const txtCabecera As String = "cabped"
    Private Const txtLineas As String = "linped"

    Private Const txtCabeceraObs As String = "obsped"
    Private Const txtLineasObs As String = "obslped"

    ''' <summary>
    ''' Given without a dot because Path.ChangeExtension supplies it.
    ''' </summary>
    Private Const extension As String = "txt"

#End Region

    ''' <summary>
    ''' Carries the open readers from LeerFichero to GetDatosFichero and MoverFicherosProcesados; an
    ''' optional file that was not found leaves its reader as Nothing, and every user checks for
    ''' that first.
    ''' </summary>
    Public Class infoLecturaFicheros
        Public CabecerasEDI As StreamReader
        Public CabecerasObservaciones As StreamReader
        Public LineasEDI As StreamReader
        Public LineasObservaciones As StreamReader
        Public Formato As enumFormatosEDI

        Public Sub New(ByVal Formato As enumFormatosEDI)
            Me.Formato = Formato
        End Sub
    End Class

#Region "Funciones privadas"

    ''' <summary>
    ''' Deletes all EDI header records, then all line records; any exception returns False, possibly
    ''' after the headers were already deleted.
    ''' </summary>
    Public Function BorrarAnterior(ByVal Formato As enumFormatosEDI) As Boolean

        Try
            ExpertisApp.ExecuteTask(Of Object)(AddressOf EDIPedidoVentaCabecera.DeleteAll, Nothing)
            ExpertisApp.ExecuteTask(Of Object)(AddressOf EDIPedidoVentaLinea.DeleteAll, Nothing)
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function LeerFichero(ByVal Formato As enumFormatosEDI, ByVal DirectorioFichero As String, ByVal DirectorioCopia As String) As Boolean
        Dim info As infoLecturaFicheros
        Dim datos As dataFicheros
        Dim FicheroBuffer As String

        ' An empty source directory skips all work and returns False.
        If Length(DirectorioFichero) > 0 Then
            If Not Directory.Exists(DirectorioCopia) Then Directory.CreateDirectory(DirectorioCopia)
            info = New infoLecturaFicheros(Formato)
            Try
            ' The header file is opened without an existence check, so a missing header file
            ' raises an exception that leaves this function once the Finally block has run.
            info.CabecerasEDI = New StreamReader(Path.ChangeExtension(Path.Combine(Trim(DirectorioFichero), txtCabecera), extension), System.Text.Encoding.Default)

            FicheroBuffer = Path.ChangeExtension(Path.Combine(Trim(DirectorioFichero), txtLineas), extension)
            If Length(FicheroBuffer) > 0 AndAlso File.Exists(FicheroBuffer) Then
                info.LineasEDI = New StreamReader(FicheroBuffer, System.Text.Encoding.Default)
            End If

            FicheroBuffer = Path.ChangeExtension(Path.Combine(Trim(DirectorioFichero), txtCabeceraObs), extension)
            If Length(FicheroBuffer) > 0 AndAlso File.Exists(FicheroBuffer) Then
                info.CabecerasObservaciones = New StreamReader(FicheroBuffer, System.Text.Encoding.Default)
            End If

            FicheroBuffer = Path.ChangeExtension(Path.Combine(Trim(DirectorioFichero), txtLineasObs), extension)
            If Length(FicheroBuffer) > 0 AndAlso File.Exists(FicheroBuffer) Then
                info.LineasObservaciones = New StreamReader(FicheroBuffer, System.Text.Encoding.Default)
            End If

            datos = GetDatosFichero(info)

            ' A False result from the EDI task archives the files, updates history and returns
            ' True; a True result only closes the readers and falls through to return False.
            If Not ExpertisApp.ExecuteTask(Of dataFicheros, Boolean)(AddressOf LecturaFicherosEDI.LeerFicherosEDI, datos) Then
                MoverFicherosProcesados(info, DirectorioFichero, DirectorioCopia)
                ExpertisApp.ExecuteTask(Of Object)(AddressOf EDIPedidoVentaCabecera.UpdateHistoricos, Nothing)
                Return True
            Else
                If Not IsNothing(info.CabecerasEDI) Then info.CabecerasEDI.Close()
                If Not IsNothing(info.LineasEDI) Then info.LineasEDI.Close()
                If Not IsNothing(info.CabecerasObservaciones) Then info.CabecerasObservaciones.Close()
                If Not IsNothing(info.LineasObservaciones) Then info.LineasObservaciones.Close()
            End If
            Finally
                ' Runs on every exit, including after archiving, when the readers may already be
                ' closed; closing a StreamReader a second time has no effect.
                If Not IsNothing(info.CabecerasEDI) Then info.CabecerasEDI.Close()
                If Not IsNothing(info.LineasEDI) Then info.LineasEDI.Close()
                If Not IsNothing(info.CabecerasObservaciones) Then info.CabecerasObservaciones.Close()
                If Not IsNothing(info.LineasObservaciones) Then info.LineasObservaciones.Close()
            End Try
        End If
        Return False
    End Function

    Private Function GetDatosFichero(ByVal info As infoLecturaFicheros) As dataFicheros
        Dim datos As dataFicheros
        datos = New dataFicheros
        datos.formato = info.Formato

        If Not IsNothing(info.CabecerasEDI) Then
            datos.CabecerasEDI = RecuperarDatosFichero(info.CabecerasEDI)
        End If

        If Not IsNothing(info.LineasEDI) Then
            datos.LineasEDI = RecuperarDatosFichero(info.LineasEDI)
        End If

        If Not IsNothing(info.CabecerasObservaciones) Then
            datos.CabecerasObservaciones = RecuperarDatosFichero(info.CabecerasObservaciones)
        End If

        If Not IsNothing(info.LineasObservaciones) Then
            datos.LineasObservaciones = RecuperarDatosFichero(info.LineasObservaciones)
        End If

        Return datos
    End Function

    ''' <summary>
    ''' Reads the stream to its end, growing the array by one slot per line; an empty file yields a
    ''' zero-length array, not Nothing.
    ''' </summary>
    Private Function RecuperarDatosFichero(ByVal Fichero As StreamReader) As String()
        Dim Datos() As String
        Dim Valor As String

        Datos = New String() {}

        Do
            Valor = Fichero.ReadLine
            If Not Valor Is Nothing Then
                ' UBound of the empty array is -1, so the first line lands at index 0.
                ReDim Preserve Datos(UBound(Datos) + 1)
                Datos(UBound(Datos)) = Valor
            End If
        Loop Until Valor Is Nothing

        Return Datos
    End Function

    ''' <summary>
    ''' Only files whose reader was opened are moved, and each reader is closed first because an
    ''' open reader keeps its file locked.
    ''' </summary>
    Private Sub MoverFicherosProcesados(ByVal info As infoLecturaFicheros, ByVal DirectorioFichero As String, ByVal DirectorioCopia As String)
        Dim FicheroOrigen As String
        Dim DateHora As String = GetFecha()
        FicheroOrigen = String.Empty

        If Not IsNothing(info.CabecerasEDI) Then
            info.CabecerasEDI.Close()
            ' Creation is repeated only in the header branch; LeerFichero already created the
            ' directory before opening anything.
            If Not Directory.Exists(DirectorioCopia) Then Directory.CreateDirectory(DirectorioCopia)
            FicheroOrigen = Path.Combine(Trim(DirectorioFichero), Path.ChangeExtension(txtCabecera, extension))
            ' Header and header-observation archives get upper-case names such as CABPED plus the
            ' stamp, while line files keep lower case such as linped plus the stamp. File.Move
            ' throws if that name already exists in the copy directory, which happens when two
            ' runs share the same minute stamp.
            File.Move(FicheroOrigen, Path.Combine(DirectorioCopia, Path.ChangeExtension(String.Format("{0}{1}", txtCabecera.ToUpper, DateHora), extension)))
        End If

        If Not IsNothing(info.LineasEDI) Then
            info.LineasEDI.Close()
            FicheroOrigen = Path.Combine(Trim(DirectorioFichero), Path.ChangeExtension(txtLineas, extension))
            File.Move(FicheroOrigen, Path.Combine(DirectorioCopia, Path.ChangeExtension(String.Format("{0}{1}", txtLineas, DateHora), extension)))
        End If

        If Not IsNothing(info.CabecerasObservaciones) Then
            info.CabecerasObservaciones.Close()
            FicheroOrigen = Path.Combine(Trim(DirectorioFichero), Path.ChangeExtension(txtCabeceraObs, extension))
            File.Move(FicheroOrigen, Path.Combine(DirectorioCopia, Path.ChangeExtension(String.Format("{0}{1}", txtCabeceraObs.ToUpper, DateHora), extension)))
        End If

        If Not IsNothing(info.LineasObservaciones) Then
            info.LineasObservaciones.Close()
            FicheroOrigen = Path.Combine(Trim(DirectorioFichero), Path.ChangeExtension(txtLineasObs, extension))
            File.Move(FicheroOrigen, Path.Combine(DirectorioCopia, Path.ChangeExtension(String.Format("{0}{1}", txtLineasObs, DateHora), extension)))
        End If

    End Sub

    ''' <summary>
    ''' Joins year, month, day, hour and minute with no separators or zero padding, so hour 9 and
    ''' minute 5 contribute "95" and the stamp length varies.
    ''' </summary>
    Private Function GetFecha() As String
        Dim fecha() As String = New String(4) {}
        fecha(0) = DateTime.Now.Year
        fecha(1) = DateTime.Now.Month
        fecha(2) = DateTime.Now.Day
        fecha(3) = DateTime.Now.Hour
        fecha(4) = DateTime.Now.Minute
        Return String.Concat(fecha)
    End Function

    ''' <summary>
    ''' Builds a three-column table with one row per log item and shows it; a Nothing log shows no
    ''' form.
    ''' </summary>
    Public Sub TratarLog(ByVal log As LogProcessEDI)
        Dim dtLog As DataTable
        Dim LogForm As LogProcesos
        Dim LI As LogProcessEDIItem
        Dim dr As DataRow
        Dim Mensaje As String

        If Not log Is Nothing Then

            dtLog = New DataTable
            dtLog.Columns.Add("ElementsCreated", GetType(String))
            dtLog.Columns.Add("LocationError", GetType(String))
            dtLog.Columns.Add("Message", GetType(String))

            For Each LI In log.LogProcessItems
                dr = dtLog.NewRow

                ' Successful items fill ElementsCreated and Message, while failed ones fill
                ' ElementsCreated and LocationError and leave Message empty.
                If Not LI.EsError Then
                    Mensaje = ""
                    ' Document types other than these two leave ElementsCreated as an empty
                    ' string.
                    If LI.TipoDocumento = enumTipoDocumento.PedidoVenta Then
                        Mensaje = String.Format(ExpertisApp.Traslate("Integrado el programa de venta Nº {0}"), LI.Contador)
                    ElseIf LI.TipoDocumento = enumTipoDocumento.Pedidos Then
                        Mensaje = String.Format(ExpertisApp.Traslate("Integrado el pedido Nº {0}"), LI.Contador)
                    End If
                    dr("ElementsCreated") = Mensaje
                    dr("Message") = LI.Texto
                Else
                    dr("ElementsCreated") = ExpertisApp.Traslate("No se ha podido integrar el elemento.")
                    dr("LocationError") = LI.Texto
                End If

                dtLog.Rows.Add(dr)

            Next LI

            ' ShowDialog blocks the caller until the user closes the log form.
            LogForm = New LogProcesos
            LogForm.DataSource = dtLog
            LogForm.ShowDialog()

        End If

    End Sub

#End Region

End Module
