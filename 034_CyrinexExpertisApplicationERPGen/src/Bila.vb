' Generates declaration-model output files through an external Java module: a model qualifies when
' it is flagged for printing and its report names a matching jar. GenerarFicherosModelo asks the
' user to confirm, builds file paths from the declaration line and deletes old outputs. It then
' writes a config file with CrearFicheroConfig and runs Java on it through
' EjecutarModuloImpresion, which blocks until Java exits. It rewrites the same config for a second
' run and finally opens the outputs with ImprimirModelo. Option Compare Text makes the string
' comparisons below case-insensitive.
Option Compare Text

Imports System.IO
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class Bila

    ''' <summary>
    ''' Suffix added to the declaration file name to form the "&lt;name&gt;_ERR.txt" error file
    ''' path.
    ''' </summary>
    Protected Const cnID_FICHERO_ERRORES As String = "_ERR"
    Protected Const cnPROGRAMA_JAVA As String = "java.exe"

    Protected Const cnEXTENSION_JAR As String = ".jar"
    Protected Const cnEXTENSION_PDF As String = ".pdf"
    Protected Const cnEXTENSION_TXT As String = ".txt"
    Protected Const cnEXTENSION_CONFIG As String = ".config"

    Protected Const cnOPCION_JAVA_JAR As String = "-jar"

    ''' <summary>
    ''' True only when the "Impresion" field is true and "Informe" contains both "jar" and "BILA" in
    ''' any case; a null "Impresion" counts as false.
    ''' </summary>
    Public Shared Function EsModeloBila(ByVal cabeceraModelo As DataRow) As Boolean
        If Nz(cabeceraModelo("Impresion"), False) Then
            If Length(cabeceraModelo("Informe")) > 0 AndAlso InStr(1, cabeceraModelo("Informe"), "jar", CompareMethod.Text) > 0 AndAlso InStr(1, cabeceraModelo("Informe"), "BILA", CompareMethod.Text) > 0 Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' Writes an INI-style [PARAMETROS] file named "&lt;IDModelo&gt;.config" in RutaFicheroConfig
    ''' and returns its full path; an existing file is overwritten.
    ''' </summary>
    Protected Shared Function CrearFicheroConfig(ByVal data As DataCrearFicheroConfig) As String

        Dim lModelo As String
        Dim lMes As String
        Dim Modelo As String = 3
        Dim FicheroConfig As String = Path.Combine(data.RutaFicheroConfig, data.IDModelo & cnEXTENSION_CONFIG)

        ' Takes the first three characters of the model ID, e.g. "111B" gives "111", used both as
        ' "modelo=" and as the default internet file extension.
        lModelo = Left(data.IDModelo, Modelo)

        Dim fs As New StreamWriter(FicheroConfig, False)
        fs.WriteLine("[PARAMETROS]")
        fs.WriteLine("modelo=" & lModelo)
        fs.WriteLine("ejercicio=" & data.IDEjercicio)
        ' Month takes precedence over quarter: Mes "3" gives "3M", Trimestre "2" gives "2T", and
        ' with neither the period is "0".
        If Length(data.Mes) > 0 Then
            lMes = data.Mes & "M"
        ElseIf Length(data.Trimestre) > 0 Then
            lMes = data.Trimestre & "T"
        Else
            lMes = "0"
        End If
        fs.WriteLine("periodo=" & lMes)
        fs.WriteLine("ficherodatos=" & data.NombreFicheroDatos)
        fs.WriteLine("ficheroerrores=" & data.NombreFicheroErrores)
        fs.WriteLine("idioma=C") ' C:Castellano , V:Valenciano
        ' Optional keys are written only when a name is given, so the second run in
        ' GenerarFicherosModelo omits "ficherointernet".
        If Length(data.NombreFicheroPDF) > 0 Then
            fs.WriteLine("ficheropdf=" & data.NombreFicheroPDF)
        End If
        If Length(data.NombreFicheroInternet) > 0 Then
            If Not Path.HasExtension(data.NombreFicheroInternet) Then
                data.NombreFicheroInternet = data.NombreFicheroInternet & "." & lModelo
            End If
            fs.WriteLine("ficherointernet=" & data.NombreFicheroInternet)
        End If
        fs.WriteLine("formatodatos=")
        fs.WriteLine("mostrarpantallaprogreso=S") ' Opcion para que muestre la pantalla de progreso
        fs.WriteLine("ficherounidad=")
        ' The writer is closed before the path is returned so the file is complete when Java reads
        ' it.
        fs.Close()

        Return FicheroConfig
    End Function

    ''' <summary>
    ''' Does nothing unless the user answers Yes; the YesNo and Question values are passed as
    ''' integers and cast back for GenerateMessage.
    ''' </summary>
    Public Shared Sub GenerarFicherosModelo(ByVal cabeceraModelo As DataRow, ByVal lineaDeclaracion As DataRow)

        Const MensajeGeneracion As String = "Se he detectado un modelo de Bizkaia, se llevará a cabo la generación con el módulo de BILA que debe tener previamente instalado en su máquina.{0}¿Desea continuar?"
        Dim Buttons As Integer = CInt(MessageBoxButtons.YesNo)
        Dim Icon As Integer = CInt(MessageBoxIcon.Question)

        If ExpertisApp.GenerateMessage(MensajeGeneracion, CType(Buttons, MessageBoxButtons), CType(Icon, MessageBoxIcon), vbCrLf) = Windows.Forms.DialogResult.Yes Then

            Dim fichero As String = Path.Combine(lineaDeclaracion("RutaFichero"), lineaDeclaracion("NombreFichero"))

            Dim ficheroerrores As String = Path.Combine(lineaDeclaracion("RutaFichero"), lineaDeclaracion("NombreFichero") & cnID_FICHERO_ERRORES & cnEXTENSION_TXT)
            Dim ficheroPdf As String = Path.Combine(lineaDeclaracion("RutaFichero"), lineaDeclaracion("NombreFichero") & "_JUST" & cnEXTENSION_PDF)

            ' Normalmente el Fichero Internet tiene como extension en el IDModelo
            Dim ficheroInternet As String = Path.Combine(lineaDeclaracion("RutaFichero"), lineaDeclaracion("NombreFichero")) & "." & cabeceraModelo("IDModelo").ToString.Replace("B", "")

            ' Old PDF and error files are removed so ImprimirModelo cannot open leftovers from an
            ' earlier run.
            If File.Exists(ficheroPdf) Then File.Delete(ficheroPdf)
            If File.Exists(ficheroerrores) Then File.Delete(ficheroerrores)

            Dim ficheroConfig As String
            Dim data As DataCrearFicheroConfig

            ' Concatenating with String.Empty turns null Mes and Trimestre fields into empty
            ' strings, so CrearFicheroConfig falls back to the quarter or to "0".
            data = New DataCrearFicheroConfig(cabeceraModelo("IDModelo"), lineaDeclaracion("Ejercicio"), lineaDeclaracion("RutaFichero"), fichero, _
                                                ficheroerrores, ficheroPdf, ficheroInternet, _
                                              lineaDeclaracion("Mes") & String.Empty, _
                                              lineaDeclaracion("Trimestre") & String.Empty)
            ficheroConfig = CrearFicheroConfig(data)

            ' Arguments are the report (the jar) followed by the config path; this list is reused
            ' unchanged for the second run.
            Dim parameters As List(Of String) = New List(Of String)
            parameters.Add(cabeceraModelo("Informe"))
            parameters.Add(ficheroConfig)

            EjecutarModuloImpresion(cnPROGRAMA_JAVA, parameters)

            ' The second pass drops the internet file and targets "<name>.pdf" without "_JUST";
            ' the config is rewritten at the same path, so the argument list still points to it.
            data.NombreFicheroInternet = String.Empty
            data.NombreFicheroPDF = Path.Combine(lineaDeclaracion("RutaFichero"), lineaDeclaracion("NombreFichero") & cnEXTENSION_PDF)

            ficheroConfig = CrearFicheroConfig(data)
            EjecutarModuloImpresion(cnPROGRAMA_JAVA, parameters)

            ' Opens the "_JUST" PDF and error file from the first pass, not the PDF named for the
            ' second pass.
            ImprimirModelo(lineaDeclaracion, ficheroPdf, ficheroerrores)
        End If

    End Sub

    ''' <summary>
    ''' Empty arguments fall back to the same "_ERR.txt" and "_JUST.pdf" paths that
    ''' GenerarFicherosModelo builds.
    ''' </summary>
    Public Shared Sub ImprimirModelo(ByVal lineaDeclaracion As DataRow, Optional ByVal FicheroPdf As String = "", Optional ByVal FicheroErrores As String = "")

        Dim FicheroErroresSalida As String
        Dim FicheroPdfSalida As String

        If Length(FicheroErrores) > 0 Then
            FicheroErroresSalida = FicheroErrores
        Else
            FicheroErroresSalida = Path.Combine(lineaDeclaracion("RutaFichero"), lineaDeclaracion("NombreFichero") & cnID_FICHERO_ERRORES & cnEXTENSION_TXT)
        End If
        If Length(FicheroPdf) > 0 Then
            FicheroPdfSalida = FicheroPdf
        Else
            FicheroPdfSalida = Path.Combine(lineaDeclaracion("RutaFichero"), lineaDeclaracion("NombreFichero") & "_JUST" & cnEXTENSION_PDF)
        End If

        ' Starting a document path opens it in its associated application.
        If File.Exists(FicheroPdfSalida) Then System.Diagnostics.Process.Start(FicheroPdfSalida)
        If File.Exists(FicheroErroresSalida) Then System.Diagnostics.Process.Start(FicheroErroresSalida)
        ' The warning appears only when neither output exists; if either exists it has just been
        ' opened.
        If Not System.IO.File.Exists(FicheroPdfSalida) AndAlso Not System.IO.File.Exists(FicheroErroresSalida) Then
            ExpertisApp.GenerateMessage("No se han detectado el Fichero de impresión, o bien, el Fichero de errores de la generación.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If


    End Sub

    ''' <summary>
    ''' Ejecuta el proceso necesario para lanzar la impresión del modelo de declaración
    ''' </summary>
    ''' <param name="NombrePrograma"></param>
    ''' <param name="parameters"></param>
    ''' <remarks></remarks>
    Public Shared Sub EjecutarModuloImpresion(ByVal NombrePrograma As String, ByVal parameters As List(Of String))

        ' A Nothing or empty list starts no process.
        If parameters IsNot Nothing AndAlso parameters.Count > 0 Then

            Dim lParameters, lOpcionesProgama As String
            lParameters = String.Empty
            For Each parameter As String In parameters
                ' Each argument is quoted and followed by a space, e.g. {"a.jar", "c.config"}
                ' becomes ""a.jar" "c.config" ".
                lParameters = lParameters & ControlChars.Quote & parameter & ControlChars.Quote & Space(1)
            Next

            lOpcionesProgama = String.Empty
            ' "-jar" is prefixed only when the program is java.exe and the first argument ends in
            ' ".jar", matched in any case.
            If NombrePrograma = cnPROGRAMA_JAVA AndAlso Path.HasExtension(parameters(0)) AndAlso Path.GetExtension(parameters(0)) = cnEXTENSION_JAR Then lOpcionesProgama = cnOPCION_JAVA_JAR & Space(1)

            Using p As New Process()
                p.EnableRaisingEvents = False
                p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                p.StartInfo.FileName = NombrePrograma
                p.StartInfo.Arguments = lOpcionesProgama & lParameters
                p.Start()
                ' Waiting for exit keeps the two runs in GenerarFicherosModelo sequential and
                ' ensures the outputs exist before ImprimirModelo looks for them.
                p.WaitForExit()
            End Using

        End If

    End Sub

    ''' <summary>
    ''' Carries the values that CrearFicheroConfig writes to the config file; GenerarFicherosModelo
    ''' changes its fields between the two runs.
    ''' </summary>
    Public Class DataCrearFicheroConfig
        Public IDModelo As String
        Public IDEjercicio As String
        Public RutaFicheroConfig As String
        Public NombreFicheroDatos As String
        Public NombreFicheroErrores As String
        Public NombreFicheroPDF As String
        Public NombreFicheroInternet As String
        Public Mes As String
        Public Trimestre As String

        Public Sub New(ByVal IDModelo As String, ByVal IDEjercicio As String, ByVal RutaFicheroConfig As String, _
                       ByVal NombreFicheroDatos As String, ByVal NombreFicheroErrores As String, _
                        Optional ByVal NombreFicheroPDF As String = "", Optional ByVal NombreFicheroInternet As String = "", _
                        Optional ByVal Mes As String = "", Optional ByVal Trimestre As String = "")

            Me.IDModelo = IDModelo
            Me.IDEjercicio = IDEjercicio
            Me.RutaFicheroConfig = RutaFicheroConfig
            Me.NombreFicheroDatos = NombreFicheroDatos
            Me.NombreFicheroErrores = NombreFicheroErrores
            ' Empty optional arguments leave their fields unassigned, so CrearFicheroConfig skips
            ' the related keys or falls back on the period.
            If Length(NombreFicheroPDF) > 0 Then Me.NombreFicheroPDF = NombreFicheroPDF
            If Length(NombreFicheroInternet) > 0 Then Me.NombreFicheroInternet = NombreFicheroInternet
            If Length(Mes) > 0 Then Me.Mes = Mes
            If Length(Trimestre) > 0 Then Me.Trimestre = Trimestre

        End Sub

    End Class

End Class
