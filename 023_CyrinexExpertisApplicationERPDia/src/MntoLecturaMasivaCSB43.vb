' Lists loaded CSB43 bank-statement imports, imports new statement files and opens the movements
' of a selected import. The load action takes each file in the origin folder, reads it line by
' line into a two-column DataTable and hands that table to CSB43Cabecera.TratarFichero through
' ExpertisApp.ExecuteTask. It then moves the file to the destination folder with the movements
' date added to its name. A grid refresh follows only when every file went through. Option Compare
' Text makes the string comparisons below, such as the trailing "\" and the "11" record prefix,
' case-insensitive.
Option Compare Text

#Region " Imports "
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
#End Region


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable

Public Class MntoLecturaMasivaCSB43
    Inherits Engine.UI.CIMnto


#Region "Constantes"
    ''' <summary>
    ''' Caption of the form action. It is also the key under which LoadFormActions registers
    ''' AccionCargarFicherosExtractoBancario.
    ''' </summary>
    Const cnCARGAR_FICHERO_EXTRACTO_BANCARIO As String = "Cargar ficheros de Extracto Bancario"
#End Region

#Region " Eventos "

    ''' <summary>
    ''' After the filter is cleared, cboProcesados goes back to 0, so the next query adds the
    ''' NumProcesados = 0 condition in QueryExecuting. At load it is 2 instead, which adds no
    ''' condition on NumProcesados.
    ''' </summary>
    Private Sub MntoLecturaMasivaCSB43_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        InicializarFechas()
        cboProcesados.Value = 0

    End Sub

    Private Sub MntoLecturaMasivaCSB43_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' In the designer the setup below would call the application and parameter services, so it
        ' is skipped.
        If DesignMode Then Exit Sub
        LoadEnums()
        LoadERPData()
        LoadFormActions()
        LoadGridActions()
        InicializarFechas()

    End Sub


    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Mostrar movimientos", New ActionProcedure(AddressOf CargarMovimientos), _
            ExpertisApp.GetIcon("xMovimientos.ico"))
    End Sub

    Private Sub LoadEnums()
        Me.cboProcesados.DataSource = EnumData.EnumView("enumProcesados")
        ' Starting value 2 matches neither branch in QueryExecuting, so the first query shows
        ' imports with any NumProcesados.
        Me.cboProcesados.Value = 2

    End Sub

    ''' <summary>
    ''' Runs the same logic as Grid_DoubleClick from a grid action. It opens MNTOCONBAN only when
    ''' the current row has all four account parts (bank, office, check digit, account). Null cells
    ''' become empty strings through the &amp; String.Empty concatenation.
    ''' </summary>
    Private Sub CargarMovimientos()
        Dim vlIDBanco As String
        Dim vlIDOficina As String
        Dim vlDigitoControl As String
        Dim vlCuenta As String

        vlIDBanco = Me.Grid.Value("IDBanco") & String.Empty
        vlIDOficina = Me.Grid.Value("IDOficina") & String.Empty
        vlDigitoControl = Me.Grid.Value("DigitoControl") & String.Empty
        vlCuenta = Me.Grid.Value("Cuenta") & String.Empty

        If [Global].Length(vlIDBanco) > 0 AndAlso [Global].Length(vlIDOficina) > 0 AndAlso _
           [Global].Length(vlDigitoControl) > 0 AndAlso [Global].Length(vlCuenta) > 0 Then
            Dim vlHT As New Hashtable

            vlHT("IDBanco") = vlIDBanco
            vlHT("IDOficina") = vlIDOficina
            vlHT("DigitoControl") = vlDigitoControl
            vlHT("Cuenta") = vlCuenta
            vlHT("IDCSB43") = Me.Grid.Value("IDCSB43")

            ' Closing an open MNTOCONBAN first makes the form reopen with this row's parameters
            ' rather than keep the previous account.
            If ExpertisApp.IsFormOpen("MNTOCONBAN") Then
                ExpertisApp.CloseForm("MNTOCONBAN")
            End If

            ExpertisApp.OpenForm("MNTOCONBAN", Nothing, vlHT, Me)

        End If
    End Sub

    ''' <summary>
    ''' Reads the CSB43 origin and destination folders from the parameters and creates any
    ''' configured folder that does not exist yet. An empty parameter is left blank and creates
    ''' nothing, and the user must then pick the folder with the browse buttons.
    ''' </summary>
    Private Sub LoadERPData()
        Dim Parametros As New Parametro

        Dim vlPathOrigen As String
        Dim vlPathDestino As String

        vlPathOrigen = Parametros.CSB43PathFicheroOrigen
        vlPathDestino = Parametros.CSB43PathFicheroDestino

        If [Global].Length(vlPathOrigen) > 0 AndAlso Not IO.Directory.Exists(vlPathOrigen) Then IO.Directory.CreateDirectory(vlPathOrigen)
        If [Global].Length(vlPathDestino) > 0 AndAlso Not IO.Directory.Exists(vlPathDestino) Then IO.Directory.CreateDirectory(vlPathDestino)

        txtPathOrigen.Text = vlPathOrigen
        txtPathDestino.Text = vlPathDestino
    End Sub

    Private Sub LoadFormActions()
        FormActions.Add(cnCARGAR_FICHERO_EXTRACTO_BANCARIO, New ActionProcedure(AddressOf AccionCargarFicherosExtractoBancario))
    End Sub

    Private Sub InicializarFechas()


    End Sub

    Private Sub cmdSelPathOrigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelPathOrigen.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtPathOrigen.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub cmdSelPathDestino_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelPathDestino.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtPathDestino.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Both folders are required. The cursor is reset before the completion message so the dialog
    ''' does not show the wait cursor, then set back while Execute refreshes the grid. When
    ''' LeerFicheros returns False there is no refresh and only the cursor is restored.
    ''' </summary>
    Private Sub AccionCargarFicherosExtractoBancario()
        If [Global].Length(txtPathDestino.Text) = 0 OrElse _
           [Global].Length(txtPathOrigen.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar las Rutas de Origen y Destino de los Ficheros CSB43.", System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        If LeerFicheros() Then

            Me.Cursor = Cursors.Default
            ExpertisApp.GenerateMessage("Proceso Completado.", System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            Me.Cursor = Cursors.WaitCursor
            Me.Execute()
        End If
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Returns False if any file throws while being read or processed, or cannot be moved. The
    ''' error is shown and the loop goes on with the next file, so one bad file does not stop the
    ''' rest.
    ''' </summary>
    Private Function LeerFicheros() As Boolean
        Dim vlFicheroOrigen As String
        Dim vlPathDestino As String
        Dim vlFicheroDestino As String
        Dim vlFichero As String
        Dim vlFileHandle As Integer
        Dim vlRecLen As Integer
        Dim vlRow As DataRow
        Dim vlLine As String
        Dim vlNumLinea As Integer
        Dim vlDatos As DataTable
        Dim vlResultado As Boolean = True
        Dim vlFechaMovimientos As Date
        Dim vlExtFichero As String
        ' Starting record length for the buffer that vlLine is created with before each file's
        ' read loop.
        Dim vlLongitudLinea As Integer = 80
        Dim vlListaFicherosDestino() As String
        Dim vlNumFichero As Integer
        Dim vlError As Boolean

        vlFicheroOrigen = txtPathOrigen.Text
        ' A trailing backslash is added so the file name can be concatenated directly. For
        ' example, C:\Dest becomes C:\Dest\ and the file ends up as C:\Dest\name.
        If Not Strings.Right(vlFicheroOrigen, 1) = "\" Then vlFicheroOrigen = vlFicheroOrigen + "\"
        vlPathDestino = txtPathDestino.Text
        If Not Strings.Right(vlPathDestino, 1) = "\" Then vlPathDestino = vlPathDestino + "\"

        ' One table is reused for every file. Rows are cleared after each file so a file never
        ' receives the lines of a previous one.
        vlDatos = New DataTable
        vlDatos.Columns.Add("Linea", GetType(String))
        vlDatos.Columns.Add("NumLinea", GetType(Integer))

        vlListaFicherosDestino = IO.Directory.GetFiles(txtPathOrigen.Text)
        If Not vlListaFicherosDestino Is Nothing AndAlso vlListaFicherosDestino.Length > 0 Then
            For vlNumFichero = 0 To vlListaFicherosDestino.Length - 1
                vlFichero = vlListaFicherosDestino(vlNumFichero)
                vlFicheroDestino = vlPathDestino & IO.Path.GetFileName(vlListaFicherosDestino(vlNumFichero))

                Try
                    ' FreeFile returns a handle of at least 1, so the nonzero checks below mean a
                    ' file was opened in this or an earlier iteration.
                    vlFileHandle = FreeFile()
                    FileOpen(vlFileHandle, vlFichero, OpenMode.Binary, OpenAccess.Read)
                    vlNumLinea = 1
                    vlLine = New String(" "c, vlLongitudLinea)
                    Do Until EOF(vlFileHandle)
                        vlLine = LineInput(vlFileHandle)
                        ' LineInput may leave CR or LF characters, and both are stripped so the
                        ' record codes and lengths match the file content.
                        vlLine = Strings.Replace(vlLine, Chr(13), String.Empty)
                        vlLine = Strings.Replace(vlLine, Chr(10), String.Empty)

                        ' A line starting with "11" is treated as the account header. It is padded
                        ' with spaces to 81 characters and the source path is appended before
                        ' validation. For example, a 76-character header gets 5 spaces and then
                        ' the path.
                        If Strings.Left(vlLine, 2) = "11" Then
                            vlRecLen = 81
                            vlLine += Space(vlRecLen - [Global].Length(vlLine))
                            vlLine += vlFichero
                            If Not ValidarFicheroIntroducido(vlLine, vlFechaMovimientos) Then
                                vlError = True
                            End If
                            vlExtFichero = IO.Path.GetExtension(vlFicheroDestino)
                            ' The movements date is inserted before the extension. For example,
                            ' extracto.txt becomes extracto_yyyyMMdd.txt and a name without
                            ' extension becomes name_yyyyMMdd. Each further "11" line in the same
                            ' file appends another suffix.
                            If [Global].Length(vlExtFichero) = 0 Then ' cambio el nombre
                                vlFicheroDestino = vlFicheroDestino & "_" & Format(vlFechaMovimientos, "yyyyMMdd")
                            Else
                                vlFicheroDestino = Strings.Left(vlFicheroDestino, [Global].Length(vlFicheroDestino) - [Global].Length(vlExtFichero)) & _
                                "_" & Format(vlFechaMovimientos, "yyyyMMdd") & _
                                vlExtFichero
                            End If
                        End If

                        ' When validation fails, the file is closed and reading stops before the
                        ' failing header is stored. The flag is reset so the next file starts
                        ' unflagged.
                        If vlError Then
                            vlError = False
                            If Not vlFileHandle = 0 Then
                                FileClose(vlFileHandle)
                            End If

                            Exit Do
                        End If

                        ' Empty lines are not stored. NumLinea therefore counts only stored lines:
                        ' 1, 2, 3 with no gaps.
                        If [Global].Length(vlLine) > 0 Then
                            vlRow = vlDatos.NewRow
                            vlRow("Linea") = vlLine
                            vlRow("NumLinea") = vlNumLinea
                            vlNumLinea += 1
                            vlDatos.Rows.Add(vlRow)

                        End If

                    Loop
                    ' The collected lines of this file are processed as a single task call.
                    ExpertisApp.ExecuteTask(Of DataTable)(AddressOf CSB43Cabecera.TratarFichero, vlDatos)
                    vlDatos.Rows.Clear()
                Catch ex As Exception
                    vlResultado = False
                    ExpertisApp.GenerateMessage(ex.Message, System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
                Finally
                    vlDatos.Rows.Clear()
                    ' The file is moved in Finally, so it leaves the origin folder whether or not
                    ' processing succeeded. A failed move, for instance when the destination name
                    ' already exists, is reported and makes the result False.
                    If Not vlFileHandle = 0 Then
                        FileClose(vlFileHandle)
                        If [Global].Length(vlFichero) > 0 AndAlso _
                           [Global].Length(vlFicheroDestino) > 0 Then
                            Try
                                IO.File.Move(vlFichero, vlFicheroDestino)
                            Catch exMove As Exception
                                vlResultado = False
                                ExpertisApp.GenerateMessage(exMove.Message, System.Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Stop)
                            End Try
                        End If
                    End If
                End Try
            Next
        End If

        Return vlResultado

    End Function

    ''' <summary>
    ''' The bank and the start and end date ranges come straight from the filter controls.
    ''' cboProcesados 1 keeps imports with processed movements, 0 keeps those without, and any other
    ''' value adds no condition.
    ''' </summary>
    Private Sub MntoLecturaMasivaCSB43_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        e.Filter.Add("IDBanco", FilterOperator.Equal, AdvIDBanco.Value, FilterType.String)
        e.Filter.Add("FechaInicial", FilterOperator.GreaterThanOrEqual, cbxFechaIDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaInicial", FilterOperator.LessThanOrEqual, cbxFechaIHasta.Value, FilterType.DateTime)
        e.Filter.Add("FechaFinal", FilterOperator.GreaterThanOrEqual, cbxFechaFDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaFinal", FilterOperator.LessThanOrEqual, cbxFechaFHasta.Value, FilterType.DateTime)

        If cboProcesados.Value = 1 Then
            'Procesados
            e.Filter.Add("NumProcesados", FilterOperator.NotEqual, 0, FilterType.Numeric)
        ElseIf cboProcesados.Value = 0 Then
            'No Procesados
            e.Filter.Add("NumProcesados", FilterOperator.Equal, 0, FilterType.Numeric)
        End If


    End Sub

    ''' <summary>
    ''' Only a double-click on a cell opens the movements, so clicks on headers or empty grid area
    ''' are ignored. The rest repeats CargarMovimientos.
    ''' </summary>
    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DoubleClick

        If MyBase.Grid.HitTest = Janus.Windows.GridEX.GridArea.Cell Then

            Dim vlIDBanco As String
            Dim vlIDOficina As String
            Dim vlDigitoControl As String
            Dim vlCuenta As String

            vlIDBanco = Me.Grid.Value("IDBanco") & String.Empty
            vlIDOficina = Me.Grid.Value("IDOficina") & String.Empty
            vlDigitoControl = Me.Grid.Value("DigitoControl") & String.Empty
            vlCuenta = Me.Grid.Value("Cuenta") & String.Empty

            If [Global].Length(vlIDBanco) > 0 AndAlso [Global].Length(vlIDOficina) > 0 AndAlso _
               [Global].Length(vlDigitoControl) > 0 AndAlso [Global].Length(vlCuenta) > 0 Then

                Dim vlHT As New Hashtable

                vlHT("IDBanco") = vlIDBanco
                vlHT("IDOficina") = vlIDOficina
                vlHT("DigitoControl") = vlDigitoControl
                vlHT("Cuenta") = vlCuenta
                vlHT("IDCSB43") = Me.Grid.Value("IDCSB43")

                If ExpertisApp.IsFormOpen("MNTOCONBAN") Then
                    ExpertisApp.CloseForm("MNTOCONBAN")
                End If

                ExpertisApp.OpenForm("MNTOCONBAN", Nothing, vlHT, Me)

            End If
        End If
    End Sub

#End Region

End Class

End Namespace
