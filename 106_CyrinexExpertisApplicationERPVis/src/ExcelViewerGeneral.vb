' Prepares Excel viewing for the viewer forms. CheckRegistryEntries makes sure four Excel ProgIDs
' under HKLM\SOFTWARE\Classes carry the expected BrowserFlags string and, if that fails, offers to
' restart the shell elevated. CheckFile turns the program URL into a file path: an empty URL opens
' a file dialog, anything else goes through CheckURL. CheckURL replaces the |databaseid| and
' |userid| tokens with the current database name and user, then fills other |name| tokens from the
' Parametro table.
Imports Cyrinex.Expertis.Engine
Imports Microsoft.Win32
Imports System.IO
Imports System.Windows.Forms
Imports System.Diagnostics
Imports Cyrinex.Expertis.Engine.UI
Imports System.Text.RegularExpressions

Public Class ExcelViewerGeneral
#Region "Constants definition"
    Private Const cnSeparator As String = "|"
    Private Const cnNomBaseDatosID As String = "databaseid"
    Private Const cnNomUserID As String = "userid"

#End Region
#Region "Constants definition for URL openning"
    ''' <summary>
    ''' Resolves to "|databaseid|"; CheckURL swaps it for ExpertisApp.DataBaseName.
    ''' </summary>
    Private Const MNomBaseDatosID As String = cnSeparator & cnNomBaseDatosID & cnSeparator
    ''' <summary>
    ''' Resolves to "|userid|"; CheckURL swaps it for the token's user name.
    ''' </summary>
    Private Const MNomUserID As String = cnSeparator & cnNomUserID & cnSeparator
#End Region
#Region "Shared Methods"

#Region "Registry entries validation"

    ''' <summary>
    ''' Chequear las entradas en el registro que permiten la ejecución de Excel dentro de programa Windows
    ''' </summary>
    ''' <remarks>
    ''' Las clave de registro ejecutadas son las siguientes:
    '''     [HKEY_CLASSES_ROOT\Excel.Sheet.8]
    '''     "BrowserFlags"="dword:80000A00"
    ''' </remarks>
    Public Shared Function CheckRegistryEntries() As Boolean
        ' Any exception in the four checks, such as lacking write access to HKLM, goes to the
        ' Catch and skips the remaining keys.
        Try
            Dim MRegistry As RegistryKey
            ' The value is compared as text and written back as a string value, so once written
            ' the check passes on later calls.
            If Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\Excel.Sheet.8", "BrowserFlags", "").ToString <> "dword:80000A00" Then
                MRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\Excel.Sheet.8", True)
                MRegistry.SetValue("BrowserFlags", "dword:80000A00")
                MRegistry.Close()
            End If

            If Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\Excel.Sheet.12", "BrowserFlags", "").ToString <> "dword:80000A00" Then
                MRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\Excel.Sheet.12", True)
                MRegistry.SetValue("BrowserFlags", "dword:80000A00")
                MRegistry.Close()
            End If

            If Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\Excel.SheetMacroEnabled.12", "BrowserFlags", "").ToString <> "dword:80000A00" Then
                MRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\Excel.SheetMacroEnabled.12", True)
                MRegistry.SetValue("BrowserFlags", "dword:80000A00")
                MRegistry.Close()
            End If

            If Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Classes\Excel.SheetBinaryMacroEnabled.12", "BrowserFlags", "").ToString <> "dword:80000A00" Then
                MRegistry = Registry.LocalMachine.OpenSubKey("SOFTWARE\Classes\Excel.SheetBinaryMacroEnabled.12", True)
                MRegistry.SetValue("BrowserFlags", "dword:80000A00")
                MRegistry.Close()
            End If
        Catch ex As Exception
            ' Answering Yes starts the shell elevated and returns False; answering No falls
            ' through to Return True, so the caller still loads the file.
            If ExpertisApp.GenerateMessage("No se tienen permisos para poder trabajar con Excel.|" & "Se requiere reiniciar Expertis con permisos de administrador.|" & _
            "¿Desea abrir Expertis con permisos de administrador?, tenga en cuenta que se cerrará el programa actual y se perderá todos los trabajos no guardados.", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Warning, vbNewLine, vbNewLine) = Windows.Forms.DialogResult.Yes Then
                Dim myProcess As New System.Diagnostics.ProcessStartInfo

                Dim _fileName As String = ExpertisApp.Path & "\" & "Expertis.Engine.UI.Shell.Exe"
                myProcess.FileName = _fileName
                ' The runas verb asks Windows to start the process with administrator rights,
                ' which needs UseShellExecute set to True.
                myProcess.Verb = "runas"
                myProcess.Arguments = ""
                myProcess.WindowStyle = ProcessWindowStyle.Normal
                myProcess.UseShellExecute = True

                Process.Start(myProcess)
                Return False
            End If
        End Try

        Return True

    End Function

#End Region
#Region "Check file to open"

    ''' <summary>
    ''' An empty name opens a file dialog and returns the chosen path, or an empty string after a
    ''' notice if the user cancels; a non-empty name is returned after CheckURL expands its tokens.
    ''' The argument must not be Nothing, so callers pass Nz(..., String.Empty).
    ''' </summary>
    Public Shared Function CheckFile(ByVal mFileName As String) As String
        If mFileName.Length = 0 Then
            If Length(mFileName) = 0 Then
                Dim _ofd As New OpenFileDialog
                With _ofd
                    .CheckFileExists = True
                    .CheckPathExists = True
                    .DefaultExt = "xlsx"
                    ' Two filter entries; the .xlsx entry is listed first and is the one selected
                    ' when the dialog opens.
                    .Filter = "Ficheros Excel Office 2007 - 2013 |*.xlsx|Ficheros Excel Anteriores Office 2007 |*.xls"
                    .InitialDirectory = "C:\"
                    .Title = "Seleccione fichero Excel a visualizar"
                End With
                If _ofd.ShowDialog = DialogResult.OK Then
                    mFileName = _ofd.FileName
                    Return mFileName
                Else
                    ExpertisApp.GenerateMessage("No se ha seleccionado un fichero excel a visualizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return String.Empty
                End If
            Else
                Return mFileName
            End If
        Else
            mFileName = CheckURL(mFileName)
            Return mFileName
        End If
    End Function


#Region "URL Functions"

    ''' <summary>
    ''' Example: "|x|y|z|" yields the matches "|x|" and "|z|", because matches do not overlap, so y
    ''' is never looked up. An empty URL returns an empty string without reading parameters.
    ''' </summary>
    Public Shared Function CheckURL(ByVal MyURL As String) As String
        If MyURL.Length > 0 Then
            Dim _ParametroBE As New Business.General.Parametro
            Dim dtParams As DataTable = _ParametroBE.Filter()

            ' Start 1 and count -1 replace every occurrence, ignoring case, so |DatabaseID|
            ' matches as well.
            MyURL = Replace(MyURL, MNomBaseDatosID, ExpertisApp.DataBaseName, 1, -1, CompareMethod.Text)
            MyURL = Replace(MyURL, MNomUserID, ExpertisApp.Token.UserName, 1, -1, CompareMethod.Text)

            ' Matches are collected once, so pipes inside a Valor substituted in the loop below
            ' are not scanned again.
            Dim _matches As MatchCollection = Regex.Matches(MyURL, "\|(.*?)\|")
            Dim _match As Match
            For Each _match In _matches
                Dim _rows() As DataRow
                ' Single quotes are doubled so the name stays a valid string literal in the
                ' DataTable filter.
                _rows = dtParams.Select("IDParametro = '" & _match.Groups(1).Value.Replace("'", "''") & "'")
                ' Tokens with no matching IDParametro stay in the URL unchanged.
                If _rows.Length > 0 Then
                    ' Every case-insensitive occurrence of the whole token, pipes included, is
                    ' replaced with the first matching row's Valor.
                    MyURL = Replace(MyURL, _match.Groups(0).Value, _rows(0).Item("Valor"), 1, -1, CompareMethod.Text)
                End If
            Next
            Return MyURL

        Else
            Return String.Empty

        End If
    End Function
#End Region

#End Region
#End Region
End Class
