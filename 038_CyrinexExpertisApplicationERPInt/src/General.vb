Option Compare Text

Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.Ficheros.FicherosModeloDetalle
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class General
#Region "Constantes"

#End Region

#Region "Métodos Publicos"

    Private Delegate Function GenerarFicheroModelo(ByVal EstDatos As EstDatosFicheroIntrastat) As EstDatosFichero

    ''' <summary>
    ''' Genera el fichero del Intrastat
    ''' </summary>
    Public Shared Function GenerarFicheroIntrastat(ByVal StData As EstDatosFicheroIntrastat) As Boolean
        Dim StResult As EstDatosFichero
        StResult = ProcessGenFichero(StData)

        ' Nothing is written unless the existence check returns True. A cancelled rename returns
        ' False, and the generated data is dropped.
        If ComprobarExistenciaFichero(StResult, StData) Then
            If CrearFicheroFich(StResult, StData) Then
                Return True
            End If
        End If
        Return False
    End Function
    Public Shared Function ProcessGenFichero(ByVal StDatos As EstDatosFicheroIntrastat) As EstDatosFichero
        Dim oFichero As New FicherosModeloDetalle
        Dim oFrmProgresoProceso As Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso
        Dim oGenerarfichero As GenerarFicheroModelo
        Dim stFicheroResult As New EstDatosFichero

        Dim msgProceso As String = "El Fichero se está generando, el proceso tardará unos minutos."
        Dim Titulo As String = "Proceso de Generación de Fichero"
        oGenerarfichero = AddressOf GenerarFicheroBusiness
        oFrmProgresoProceso = New Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso()
        ''' Se arranca el progreso
        stFicheroResult = oFrmProgresoProceso.Start(oGenerarfichero, New Object() {StDatos}, msgProceso, Titulo)
        Return stFicheroResult
    End Function

    Private Shared Function GenerarFicheroBusiness(ByVal EstDatos As EstDatosFicheroIntrastat) As EstDatosFichero
        Return Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of EstDatosFicheroIntrastat, EstDatosFichero)(New Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task(Of EstDatosFicheroIntrastat, EstDatosFichero)(AddressOf FicherosModeloDetalle.GenerarFicheroIntrastat), EstDatos)
    End Function

    ''' <summary>
    ''' Comprueba la Existencia del Fichero
    ''' </summary>
    ''' <param name="StDatosFichero">Datos del Fichero a Crear</param>
    Public Shared Function ComprobarExistenciaFichero(ByRef StDatosFichero As EstDatosFichero, ByVal StDatos As EstDatosFicheroIntrastat) As Boolean
        ''' Comprobamos si el Fichero ya existe, en cuyo caso se pide a ver que se desea hacer: borrar/renombrarlo/cancelar 
        If System.IO.File.Exists(StDatosFichero.StrRutaFichero & "\" & StDatosFichero.StrFichero & "-" & StDatos.AñoDeclaracionIVA & "-" & StDatos.NDeclaracionIVA) Then
            '- Si Se desea Sobreescribir el fichero existente
            If Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Fichero ya existe. ¿Desea sobreescribir el fichero existente?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                System.IO.File.Delete(StDatosFichero.StrRutaFichero & "\" & StDatosFichero.StrFichero & "-" & StDatos.AñoDeclaracionIVA & "-" & StDatos.NDeclaracionIVA)
                Return True
                '- O si se desea renombrar el Fichero antes de Crearlo
            Else
                Dim frmNombreFichero As New FrmNombreFichero
                frmNombreFichero.RutaFichero = StDatosFichero.StrRutaFichero

                If frmNombreFichero.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' Because the parameter is ByRef, the caller's StDatosFichero gets the new
                    ' name and the file is written under it.
                    StDatosFichero.StrFichero = frmNombreFichero.NombreFichero
                    Return True
                Else
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Se ha cancelado la generación del Fichero.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Crea el Fichero FICH según el Estructura de Datos recibida.
    ''' </summary>
    ''' <param name="StDatosFichero">Estructura de Datos del Fichero</param>
    ''' <param name="StDatos">Estructura de Datos del Informe</param>
    Public Shared Function CrearFicheroFich(ByVal StDatosFichero As EstDatosFichero, ByVal StDatos As EstDatosFicheroIntrastat) As Boolean
        Dim StrMsg As String

        ' CrearFichero builds the path from these two fields, so they must be copied from the
        ' declaration data before writing.
        StDatosFichero.AñoDeclaracionIVA = StDatos.AñoDeclaracionIVA
        StDatosFichero.NDeclaracionIVA = StDatos.NDeclaracionIVA

        '- Se crea el fichero txt
        StrMsg = CrearFichero(StDatosFichero)
        '- Si la Operación se ha Realizado Correctamente
        If StrMsg.Length = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Fichero: |§ se generó correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information, StDatosFichero.StrFichero)
            Return True
        Else
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Ocurrió un problema en la Generación del fichero: |§.", MessageBoxButtons.OK, MessageBoxIcon.Warning, StrMsg)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Crea el fichero txt con los datos recibidos
    ''' </summary>
    ''' <param name="StDatos">Estructura de Datos del Fichero</param>
    ''' <returns>Un mensaje vacio si no ocurrió error o el mensaje de error</returns>
    Public Shared Function CrearFichero(ByVal StDatos As EstDatosFichero) As String
        Dim fichwriter As System.IO.StreamWriter = Nothing
        Try
            ' The writer uses ASCII encoding, so any non-ASCII character in a row, such as an
            ' accented letter, is written as "?".
            ' The path is folder, "\", name, "-", year, "-", number, with no extension. For
            ' example, folder C:\Out, name F, year Y and number N give C:\Out\F-Y-N. It must match
            ' the path checked in ComprobarExistenciaFichero, or the overwrite prompt looks at a
            ' different file.
            Dim StrFile As String = StDatos.StrRutaFichero & "\" & StDatos.StrFichero & "-" & StDatos.AñoDeclaracionIVA & "-" & StDatos.NDeclaracionIVA
            Dim fic As New System.IO.FileInfo(StrFile)
            Dim Linea As DataRow

            ''' Creamos la ruta si no existe
            If System.IO.Directory.Exists(fic.DirectoryName) = False Then System.IO.Directory.CreateDirectory(fic.DirectoryName)

            'Añadimos los datos obtenidos en el txt
            fichwriter = New System.IO.StreamWriter(StrFile, False, System.Text.Encoding.ASCII)
            ' Each row's "Linea" loses its last character before it is written, and the row in
            ' DtDatos is changed in place, so running this twice on the same table trims twice. An
            ' empty "Linea" makes Left get a length of -1, which throws; the Catch returns that as
            ' the message.
            For Each Linea In StDatos.DtDatos.Select
                ''' Quitamos el caracter de Fin de Fila
                Linea("Linea") = Microsoft.VisualBasic.Left(CType(Linea("Linea"), String), CType(Linea("Linea"), String).Length - 1)
                ''' Escribimos el Fichero, sin el caracter de Fin de Fila
                Select Case StDatos.DataDelim.IDDelFila
                    Case enumFichDelimFila.slash : fichwriter.Write(Linea("Linea") & "/") ' Slash
                    Case enumFichDelimFila.CRLF : fichwriter.Write(Linea("Linea") & vbCrLf)
                    Case enumFichDelimFila.CR : fichwriter.Write(Linea("Linea") & vbCr) ' Retorno de Carro
                    Case enumFichDelimFila.NL : fichwriter.Write(Linea("Linea") & vbLf) ' Nueva Linea
                    Case enumFichDelimFila.punto_coma : fichwriter.Write(Linea("Linea") & ";")
                    Case enumFichDelimFila.tab : fichwriter.Write(Linea("Linea") & vbTab)
                    ' With no delimiter, the rows are written back to back.
                    Case enumFichDelimFila.Vacio : fichwriter.Write(Linea("Linea"))
                End Select
            Next
            ' Close flushes the buffered text to disk.
            fichwriter.Close()
            Return String.Empty
        Catch ex As Exception
            ' Errors come back as text instead of being thrown. An empty string means success, and
            ' CrearFicheroFich relies on that.
            If fichwriter IsNot Nothing Then fichwriter.Close()
            Return ex.Message
        End Try
    End Function

#End Region
End Class
