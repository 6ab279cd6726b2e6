' Formats values into fixed-width fields for declaration and EDI files, and manages the per-model
' layout rows stored in tbFicherosModeloDetalle. The formatting functions keep no state: each
' builds its string only from its arguments, so callers can combine them field by field. The other
' methods do four jobs: read the FICPATHADM parameter, load the ADMON.TAB code table from a given
' folder, list the pages of a model, and copy or update a model's detail rows with parameterized
' SQL. Option Compare Binary makes plain = comparisons here, such as the three-space check when
' reading ADMON.TAB, case- and accent-sensitive.
Option Compare Binary

Imports System.IO
Imports System.Data.Common
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.Data
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General


Partial Public Class FicherosModeloDetalle
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    ''' <summary>
    ''' Carries one file being generated: identifier, source rows, text, path, declaration numbering
    ''' and delimiter settings. Because it is marked Serializable, every field's type must be
    ''' serializable too for an instance to serialize.
    ''' </summary>
    <Serializable()> _
    Public Class EstDatosFichero
        Public IDFichero As String
        Public DtDatos As DataTable
        Public StrFichero As String
        Public StrRutaFichero As String
        Public BlnEscribirEnLinea As Boolean
        Public NumDecla As String
        Public XmlDoc() As Byte
        ''' <summary>
        ''' Nullable, so a missing declaration year or number stays distinct from zero.
        ''' </summary>
        Public AñoDeclaracionIVA As Nullable(Of Integer)
        Public NDeclaracionIVA As Nullable(Of Integer)
        ''' <summary>
        ''' Created at construction, so a new instance has a delimiter object ready to fill in. This
        ''' relies on the parameterless EstDatosDelim constructor.
        ''' </summary>
        Public DataDelim As New EstDatosDelim
        Public Log As DataFicheroTextoLog

    End Class

    ''' <summary>
    ''' Holds the delimiter settings of a text file: row delimiter, column delimiter and text
    ''' qualifier, each as an enum value.
    ''' </summary>
    <Serializable()> _
    Public Class EstDatosDelim

        Public IDDelFila As enumFichDelimFila
        Public IDDelCol As enumFichDelimCol
        Public IDCalTexto As enumFichCalifTexto

        ''' <summary>
        ''' Declaring the three-argument constructor removes the implicit parameterless one, so this
        ''' empty constructor is what lets EstDatosFichero create DataDelim with New EstDatosDelim.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The parameters shadow the fields, which is why each assignment goes through Me.
        ''' </summary>
        Public Sub New(ByVal IDDelFila As enumFichDelimFila, ByVal IDDelCol As enumFichDelimCol, ByVal IDCalTexto As enumFichCalifTexto)
            Me.IDDelFila = IDDelFila
            Me.IDDelCol = IDDelCol
            Me.IDCalTexto = IDCalTexto
        End Sub
    End Class

#Region "Funciones para el formateo de campos"

#Region " FormatearNumerosEDI "
    ''' <summary>
    ''' Formatea un número EDI, ignorando los signos.
    ''' En el caso de que el número no tenga parte entera, se pone un cero. Separador decimal: (.)
    ''' </summary>
    ''' <param name="data">
    ''' Datos del número a formatear
    ''' </param>
    ''' <returns>El número formateado</returns>
    <Task()> Public Shared Function FormatearNumerosEDI(ByVal data As DataFormatearNumerosEDI, ByVal services As ServiceProvider) As String
        Dim strResult As String
        ' The default layout is 15 characters: 11 integer digits, the current culture's decimal
        ' separator and 3 decimals. For example, 12.5 becomes 00000000012.500 under a culture that
        ' uses '.'.
        Dim Formato As String = "00000000000.000"
        Dim dblNumEnt As Double
        Dim dblNumNeg As Double
        Dim strNumFormateado As String

        ' A Relleno of 8 switches to an 8-character layout. The negative branch overrides Formato,
        ' so this applies only to positive values and zero.
        If data.Relleno = 8 Then
            Formato = "0000.000"
        End If

        If data.Numero > 0 Then
            dblNumEnt = xRound(data.Numero, 3)
            ' xRound with 3 is applied before formatting. With Relleno 8, 12.5 gives 0012.500.
            strResult = Format(dblNumEnt, Formato)
        ElseIf data.Numero < 0 Then
            ' One integer digit fewer keeps the width at 15 once Format adds the minus sign: -12.5
            ' gives -0000000012.500. Relleno is ignored here, so a Relleno of 8 does not shorten
            ' negative values.
            Formato = "0000000000.000"
            dblNumNeg = xRound(data.Numero, 3)
            strResult = Format(dblNumNeg, Formato)
        ElseIf data.Numero = 0 Then
            ' Zero is built by running a string of Relleno zeros through Formato and then turning
            ' any '.' into ','. When Relleno is Nothing, no branch assigns strResult and the
            ' function returns Nothing.
            If Not data.Relleno Is Nothing Then
                strNumFormateado = Format(New String("0", data.Relleno), Formato)
                strResult = Replace(strNumFormateado, ".", ",", , , CompareMethod.Text)
            End If
        End If

        Return strResult
    End Function

#End Region

#Region " FormatearNumerosNAEAT "
    ''' <summary>
    ''' Formatea un numero en la norma AEAT. Si este es negativo el signo se pone al principio.
    ''' En el caso de que el número no tenga parte entera, se pone un cero.
    ''' </summary>
    ''' <param name="data">Datos necesarios para formatear el numero</param>
    ''' <returns>El número formateado</returns>
    <Task()> Public Shared Function FormatearNumerosNAEAT(ByVal data As DataFormatearNumerosNAEAT, ByVal services As ServiceProvider) As String

        Dim strResult As String
        Dim strFormato As String
        ' Rounds to cents first and then to a whole number, both with Math.Round's default
        ' round-half-to-even. For example, 1234.6 becomes 1235 and 2.5 becomes 2. Only this whole
        ' value is printed when Relleno is set.
        Dim NumeroEntero As Decimal = Math.Round(Math.Round(data.Numero, 2), 0)

        ' Without Relleno, the unrounded value is returned through ToString in the current
        ' culture, with no padding and no N marker.
        If (data.Relleno Is Nothing) Then
            strResult = data.Numero.ToString
        Else
            If (NumeroEntero > 0) Then
                strFormato = New String("0", data.Relleno)
                strResult = Format(NumeroEntero, strFormato)
            ElseIf (NumeroEntero < 0) Then
                ' The leading N takes one position, so the digits get Relleno - 1 places: -1234.6
                ' with Relleno 8 becomes N0001235, eight characters. Format pads but does not
                ' truncate, so a value with more digits than the width gives a longer string.
                strFormato = New String("0", data.Relleno - 1)
                strResult = "N" & Format(Math.Abs(NumeroEntero), strFormato)
            ElseIf (NumeroEntero = 0) Then
                ' Values that round to zero also land here, e.g. 0.4 with Relleno 8 gives
                ' 00000000.
                strResult = New String("0", data.Relleno)
            End If
        End If

        Return strResult

    End Function
#End Region

#Region " FormatearNumericoSignoMenos "

    ''' <summary>
    ''' Same rounding and padding as FormatearNumerosNAEAT. The only difference is that negative
    ''' values start with '-' instead of N, so -1234.6 with Relleno 8 gives -0001235.
    ''' </summary>
    <Task()> Public Shared Function FormatearNumericoSignoMenos(ByVal data As DataFormatearNumerosNAEAT, ByVal services As ServiceProvider) As String
        Dim strResult As String
        Dim strFormato As String
        Dim NumeroEntero As Decimal = Math.Round(Math.Round(data.Numero, 2), 0)

        If data.Relleno Is Nothing Then
            strResult = data.Numero.ToString
        Else
            If NumeroEntero > 0 Then
                strFormato = New String("0", data.Relleno)
                strResult = Format(NumeroEntero, strFormato)
            ElseIf NumeroEntero < 0 Then
                strFormato = New String("0", data.Relleno - 1)
                strResult = "-" & Format(Math.Abs(NumeroEntero), strFormato)
            ElseIf NumeroEntero = 0 Then
                strResult = New String("0", data.Relleno)
            End If
        End If

        Return strResult
    End Function

#End Region

#Region " FormatearNumericoSignoVacio "

    ''' <summary>
    ''' Every padded result here reserves its first position for a sign marker: a space for positive
    ''' values and zero, N for negative ones. With Relleno 5, 42 gives " 0042", -42 gives "N0042"
    ''' and 0 gives " 0000".
    ''' </summary>
    <Task()> Public Shared Function FormatearNumericoSignoVacio(ByVal data As DataFormatearNumerosNAEAT, ByVal services As ServiceProvider) As String
        Dim strResult As String
        Dim strFormato As String
        Dim NumeroEntero As Decimal = Math.Round(Math.Round(data.Numero, 2), 0)

        If data.Relleno Is Nothing Then
            strResult = data.Numero.ToString
        Else
            If NumeroEntero > 0 Then
                strFormato = New String("0", data.Relleno - 1)
                strResult = " " & Format(NumeroEntero, strFormato)
            ElseIf NumeroEntero < 0 Then
                strFormato = New String("0", data.Relleno - 1)
                strResult = "N" & Format(Math.Abs(NumeroEntero), strFormato)
            ElseIf NumeroEntero = 0 Then
                strResult = " " & New String("0", data.Relleno - 1)
            End If
        End If

        Return strResult
    End Function

#End Region

#Region "FormatearFechas"

    ''' <summary>
    ''' Formatea una cadena de fecha y le da formato EDI
    ''' </summary>
    ''' <remarks>El formato de salida es AÑO Mes Dia (yyyymmdd)</remarks>
    <Task()> Public Shared Function FormatearFechas(ByVal StrCadena As String, ByVal services As ServiceProvider) As String

        ' CDate parses the text with the current culture's date rules and raises an error on text
        ' it cannot read as a date. Empty input returns eight spaces, the same width as a yyyyMMdd
        ' date, so fixed-position records stay aligned.
        If Length(StrCadena) > 0 Then
            Return Format(CDate(StrCadena), "yyyyMMdd")
        Else
            Return Space(8)
        End If

    End Function

#End Region

#Region "TratarSimbolosEspeciales"

    ''' <summary>
    ''' Trata los carácteres especiales del documento cambiando aquellos que no son admitidos en las declaraciones
    ''' </summary>
    ''' <param name="data">Datos para el tratamiento de los caŕacteres especiales</param>
    ''' <returns>La cadena con los caŕacteres formateados</returns>
    <Task()> Public Shared Function TratarSimbolosEspeciales(ByVal data As DataTratarSimEsp, ByVal services As ServiceProvider) As String

        'Sustitución de puntuación
        Dim i, codSignos, codCorchetes, codLlaves, codSimbolos As Integer

        ' The four loops delete the printable ASCII punctuation and symbol ranges 33–47, 58–64,
        ' 91–96 and 123–126, leaving digits, unaccented letters and the space. They write back to
        ' data.Cadena, so the caller's object is changed as well as the result returned.
        For codSimbolos = 33 To 47
            data.Cadena = Replace(data.Cadena, Chr(codSimbolos), "", , , CompareMethod.Text)
        Next

        For codSignos = 58 To 64
            data.Cadena = Replace(data.Cadena, Chr(codSignos), "", , , CompareMethod.Text)
        Next

        For codCorchetes = 91 To 96
            data.Cadena = Replace(data.Cadena, Chr(codCorchetes), "", , , CompareMethod.Text)
        Next

        For codLlaves = 123 To 126
            data.Cadena = Replace(data.Cadena, Chr(codLlaves), "", , , CompareMethod.Text)
        Next

        ' The eñe is mapped to a plain n only when ExcluirN is set; otherwise it is left as it is
        ' at this step.
        If data.ExcluirN Then
            data.Cadena = Replace(data.Cadena, "ñ", "n", , , CompareMethod.Binary)
            data.Cadena = Replace(data.Cadena, "Ñ", "N", , , CompareMethod.Text)
        End If

        ' Replace defaults to a binary comparison, which is why upper- and lower-case forms are
        ' listed separately. These mappings must run before the 128–255 loop: if that loop ran
        ' first, any of these letters it matched would be deleted instead of kept as plain vowels.
        data.Cadena = Replace(data.Cadena, "Á", "A")
        data.Cadena = Replace(data.Cadena, "á", "a")
        data.Cadena = Replace(data.Cadena, "É", "E")
        data.Cadena = Replace(data.Cadena, "é", "e")
        data.Cadena = Replace(data.Cadena, "Í", "I")
        data.Cadena = Replace(data.Cadena, "í", "i")
        data.Cadena = Replace(data.Cadena, "Ó", "O")
        data.Cadena = Replace(data.Cadena, "ó", "o")
        data.Cadena = Replace(data.Cadena, "Ú", "U")
        data.Cadena = Replace(data.Cadena, "ú", "u")
        data.Cadena = Replace(data.Cadena, "À", "A")
        data.Cadena = Replace(data.Cadena, "à", "a")
        data.Cadena = Replace(data.Cadena, "È", "E")
        data.Cadena = Replace(data.Cadena, "è", "e")
        data.Cadena = Replace(data.Cadena, "Ì", "I")
        data.Cadena = Replace(data.Cadena, "ì", "i")
        data.Cadena = Replace(data.Cadena, "Ò", "O")
        data.Cadena = Replace(data.Cadena, "ò", "o")
        data.Cadena = Replace(data.Cadena, "Ù", "U")
        data.Cadena = Replace(data.Cadena, "ù", "u")
        data.Cadena = Replace(data.Cadena, "Â", "A")
        data.Cadena = Replace(data.Cadena, "â", "a")
        data.Cadena = Replace(data.Cadena, "Ê", "E")
        data.Cadena = Replace(data.Cadena, "ê", "e")
        data.Cadena = Replace(data.Cadena, "Î", "I")
        data.Cadena = Replace(data.Cadena, "î", "i")
        data.Cadena = Replace(data.Cadena, "Ô", "O")
        data.Cadena = Replace(data.Cadena, "ô", "o")
        data.Cadena = Replace(data.Cadena, "Û", "U")
        data.Cadena = Replace(data.Cadena, "û", "u")
        data.Cadena = Replace(data.Cadena, "Õ", "O")
        data.Cadena = Replace(data.Cadena, "õ", "o")
        data.Cadena = Replace(data.Cadena, "Ã", "A")
        data.Cadena = Replace(data.Cadena, "ã", "a")

        ' Chr maps codes above 127 through the current ANSI code page, so the characters removed
        ' here depend on the machine's culture. Codes 198, 222, 230 and 254 are left in place, and
        ' so are 209 and 241 when ExcluirN is False.
        For i = 128 To 255
            Select Case i
                ' The empty Case exists only so that Case Else does not remove these codes.
                Case 198, 222, 230, 254
                Case 209, 241
                    If data.ExcluirN Then data.Cadena = Replace(data.Cadena, Chr(i), "", , , CompareMethod.Text)
                Case Else
                    data.Cadena = Replace(data.Cadena, Chr(i), "", , , CompareMethod.Text)
            End Select
        Next

        'Sustituye dobles espacios y cualquier otro doble carácter que surja al reemplazar caracteres anteriores.
        data.Cadena = Replace(data.Cadena, "  ", " ", , , CompareMethod.Text)

        'Retorna el resultado
        Return data.Cadena & String.Empty

    End Function

#End Region

#Region "LeerFicheroAdmon"

    <Task()> Public Shared Function LeerFicheroAdmon(ByVal StrRutaFichero As String, ByVal services As ServiceProvider) As DataTable

        ' The file name is appended after a backslash, so StrRutaFichero is expected to be a
        ' folder path.
        StrRutaFichero &= "\ADMON.TAB"

        If File.Exists(StrRutaFichero) Then

            Dim oSR As New StreamReader(StrRutaFichero)
            Dim dtResult As New DataTable
            Dim StrLineaActual As String
            Dim row As DataRow

            ' The table has the same Text/Value column pair that GetFiltrosFicheroModelo returns.
            dtResult.Columns.Add("Text", GetType(String))
            dtResult.Columns.Add("Value", GetType(String))

            Try
            StrLineaActual = oSR.ReadLine
            ' Reading stops at end of file or at the first empty line, so anything after a blank
            ' line is ignored.
            Do While Not StrLineaActual Is Nothing AndAlso StrLineaActual.Length > 0

                ' A line beginning with three spaces is skipped. Any other line needs at least
                ' five characters, since Substring throws on shorter ones.
                If Not StrLineaActual.Substring(0, 3) = "   " Then ' Para evitar que se duplique alguna provincia.
                    row = dtResult.NewRow
                    ' Fixed layout: the first five characters are the code and the rest of the
                    ' line is the name, so "12345Name" gives Value 12345 and Text Name.
                    row("Value") = StrLineaActual.Substring(0, 5)
                    row("Text") = StrLineaActual.Substring(5)

                    dtResult.Rows.Add(row)
                End If

                StrLineaActual = oSR.ReadLine
            Loop

            Finally
                ' Closing the reader in Finally releases the file even when a Substring call
                ' throws part way through.
                oSR.Close()
            End Try

            Return dtResult

        Else
            ApplicationService.GenerateError("No se ha encontrado el fichero de Hacienda de los códigos de Administración (Admon.Tab).|Revise la ruta de los ficheros en el parametro.", vbNewLine)
        End If

    End Function

#End Region

#Region "GetFiltrosFicheroModelo"

    <Task()> Public Shared Function GetFiltrosFicheroModelo(ByVal IDModelo As String, ByVal services As ServiceProvider) As DataTable

        Dim dt As New DataTable

        Dim filter As Cyrinex.Expertis.Engine.IFilter

        Dim dtDatos As DataTable
        Dim dtHijos() As DataRow
        Dim row As DataRow

        dt.Columns.Add("Text", GetType(String))
        dt.Columns.Add("Value", GetType(String))

        ' Loads every detail row of the model. Each row carries a Pagina and an optional
        ' PaginaPadre linking it to another page.
        filter = New StringFilterItem("IDTipoFichero", FilterOperator.Equal, IDModelo)
        dtDatos = New FicherosModeloDetalle().Filter(filter)

        If dtDatos IsNot Nothing AndAlso dtDatos.Rows.Count > 0 Then

            ' The first pass lists root pages, those with no PaginaPadre, in row order. Each
            ' entry's Text is "Pagina - NombreCampo".
            Dim drPadres() As DataRow = dtDatos.Select("PaginaPadre IS NULL")

            For Each drPadre As DataRow In drPadres

                row = dt.NewRow
                row("Text") = drPadre("Pagina") & " - " & drPadre("NombreCampo")
                row("Value") = drPadre("Pagina")

                dt.Rows.Add(row)

            Next

            ' The second pass adds each page that is the PaginaPadre of at least one row, skipping
            ' pages already in dt. A page that has a parent but no children of its own is
            ' therefore never listed.
            For Each drHijo As DataRow In dtDatos.Select()

                dtHijos = dtDatos.Select("PaginaPadre = '" & drHijo("Pagina") & "'")

                If dtHijos.Length > 0 Then
                    Dim drExiste() As DataRow = dt.Select("Value = '" & drHijo("Pagina") & "'")
                    If drExiste.Length = 0 Then
                        Dim row1 As DataRow
                        row1 = dt.NewRow
                        row1("Text") = drHijo("Pagina") & " - " & drHijo("NombreCampo")
                        row1("Value") = drHijo("Pagina")
                        dt.Rows.Add(row1)
                    End If
                End If
            Next

            ' Marks the added rows as unchanged, so the returned table reports no pending changes.
            ' A model with no rows yields an empty two-column table.
            dt.AcceptChanges()

        End If

        Return dt

    End Function

#End Region

#Region "FicheroRutaProgramaImpresion"

    <Task()> Public Shared Function FicheroRutaProgramaImpresion(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim strRutaProgramaImpresion As String

        Dim f As New Parametro
        Dim dtParam As DataTable
        ' FICPATHADM holds a folder, and the print program is expected as MIPF32.exe directly
        ' inside it.
        dtParam = f.SelOnPrimaryKey("FICPATHADM")

        If dtParam.Rows.Count > 0 Then

            strRutaProgramaImpresion = dtParam.Rows(0).Item("Valor") & "\MIPF32.exe"

        Else
            ApplicationService.GenerateError("El parámetro <|> no existe.", "FICPATHADM")
        End If

        Return strRutaProgramaImpresion

    End Function

    ''' <summary>
    ''' Reads the same FICPATHADM parameter but returns the folder itself. Appending String.Empty
    ''' turns the Valor object into a String.
    ''' </summary>
    <Task()> Public Shared Function RutaFicherosHacienda(ByVal data As Object, ByVal services As ServiceProvider) As String
        Dim strRutaFicherosHacienda As String

        Dim f As New Parametro
        Dim dtParam As DataTable
        dtParam = f.SelOnPrimaryKey("FICPATHADM")

        If dtParam.Rows.Count > 0 Then

            strRutaFicherosHacienda = dtParam.Rows(0).Item("Valor") & String.Empty

        Else
            ApplicationService.GenerateError("El parámetro <|> no existe.", "FICPATHADM")
        End If

        Return strRutaFicherosHacienda

    End Function

#End Region

#Region "Copiado de la configuración del Modelo"

    <Task()> Public Shared Sub CopiarPlantillasModelo(ByVal data As DataCopiarPlantillaModelo, ByVal services As ServiceProvider)

        ' Nothing happens unless both IDs are given. The copy is refused when the destination
        ' already has detail rows, so it never merges into an existing layout.
        If Length(data.IDOrigen) > 0 AndAlso Length(data.IDDestino) > 0 Then
            Dim dt As DataTable = New FicherosModeloDetalle().Filter(New FilterItem("IDTipoFichero", FilterOperator.Equal, data.IDDestino))
            If dt.Rows.Count = 0 Then
                ' A single INSERT … SELECT copies every detail row of the source model and
                ' replaces only IDTipoFichero with the destination ID. All other columns,
                ' including the PaginaPadre links, are carried over unchanged.
                Dim StrSql As String = "INSERT INTO tbFicherosModeloDetalle (IDTipoFichero, Pagina, Numero, Posicion, Longitud, TipoDato, Descripcion, ID, Expresion, Tipo, DividirPor, Importe, Dato, RutaFichero, RutaPrograma, GenerarFichero, Impresion, PaginaActiva, PaginaPadre, NombreCampo, TipoSalida, IDSub, FiltroFactura)" & _
                                "SELECT @IDDestino AS IDTipoFichero, Pagina, Numero, Posicion, Longitud, TipoDato, Descripcion, ID, Expresion, Tipo, DividirPor, Importe, Dato, RutaFichero, RutaPrograma, GenerarFichero, Impresion, PaginaActiva, PaginaPadre, NombreCampo, TipoSalida, IDSub, FiltroFactura " & _
                                "FROM tbFicherosModeloDetalle WHERE IDTipoFichero = @IDOrigen"

                Dim cmdCopiarPlantilla As DbCommand = AdminData.GetCommand()
                cmdCopiarPlantilla.CommandType = CommandType.Text
                cmdCopiarPlantilla.CommandText = StrSql

                ' Both IDs are bound as command parameters rather than concatenated into the SQL
                ' text.
                Dim paramIDDestino As DbParameter = cmdCopiarPlantilla.CreateParameter()
                paramIDDestino.ParameterName = "@IDDestino"
                paramIDDestino.Value = data.IDDestino
                cmdCopiarPlantilla.Parameters.Add(paramIDDestino)

                Dim paramIDOrigen As DbParameter = cmdCopiarPlantilla.CreateParameter()
                paramIDOrigen.ParameterName = "@IDOrigen"
                paramIDOrigen.Value = data.IDOrigen
                cmdCopiarPlantilla.Parameters.Add(paramIDOrigen)

                AdminData.Execute(cmdCopiarPlantilla)
            Else
                ApplicationService.GenerateError("Existen registro del Modelo de destino seleccionado.|Borre antes la configuración de este modelo para poder llevar a cabo la copia.", vbNewLine)
            End If
        End If

    End Sub

#End Region

#Region "Comprobar si el Fichero es de Declaracion"

    ''' <summary>
    ''' Returns the Declaracion flag from the model's FicherosModelo row, or False when the model
    ''' has no row.
    ''' </summary>
    <Task()> Public Shared Function ComprobarFicheroDeclaracion(ByVal StrIDFichero As String, ByVal services As ServiceProvider) As Boolean

        Dim OFicherosModelo As New FicherosModelo
        Dim bResult As Boolean

        Dim dt As DataTable = OFicherosModelo.SelOnPrimaryKey(StrIDFichero)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            bResult = CType(dt.Rows(0).Item("Declaracion"), Boolean)
        End If

        Return bResult

    End Function

#End Region

#Region "Actualzia la Ruta del Fichero de Etiqueta."

    ''' <summary>
    ''' Actualziar la Ruta del Fichero de Etiqueta.
    ''' </summary>
    ''' <param name="data">Datos del modelo y de la ruta a actualizar</param>
    <Task()> Public Shared Sub ActualizarRutaFichero(ByVal data As DataActualizarRutaFichero, ByVal services As ServiceProvider)

        ' Both the model and the path are required, and each missing value raises its own error
        ' before any command is built.
        If Length(data.idTipoFichero) = 0 Then
            ApplicationService.GenerateError("No se ha indicado el modelo.")
        ElseIf Length(data.path) = 0 Then
            ApplicationService.GenerateError("No se ha indicado la ruta.")
        Else
            Dim paramIdTipoFichero As DbParameter
            Dim paramRutaFichero As DbParameter

            Dim cmdUpdateFicheroEtiquetasRuta As DbCommand
            cmdUpdateFicheroEtiquetasRuta = AdminData.GetCommand()
            cmdUpdateFicheroEtiquetasRuta.CommandType = CommandType.Text

            ' esRutaPrograma selects whether RutaPrograma or RutaFichero is overwritten. In either
            ' case the update applies to every detail row of the model, not to a single row.
            If data.esRutaPrograma Then
                cmdUpdateFicheroEtiquetasRuta.CommandText = "UPDATE tbFicherosModeloDetalle SET RutaPrograma = @RutaFichero WHERE IDTipoFichero = @IDTipoFichero"
            Else
                cmdUpdateFicheroEtiquetasRuta.CommandText = "UPDATE tbFicherosModeloDetalle SET RutaFichero = @RutaFichero WHERE IDTipoFichero = @IDTipoFichero"
            End If

            paramRutaFichero = cmdUpdateFicheroEtiquetasRuta.CreateParameter()
            paramRutaFichero.ParameterName = "@RutaFichero"
            paramRutaFichero.Value = data.path
            cmdUpdateFicheroEtiquetasRuta.Parameters.Add(paramRutaFichero)

            paramIdTipoFichero = cmdUpdateFicheroEtiquetasRuta.CreateParameter()
            paramIdTipoFichero.ParameterName = "@IDTipoFichero"
            paramIdTipoFichero.Value = data.idTipoFichero
            cmdUpdateFicheroEtiquetasRuta.Parameters.Add(paramIdTipoFichero)

            AdminData.Execute(cmdUpdateFicheroEtiquetasRuta)

        End If

    End Sub

#End Region

#End Region

End Class
