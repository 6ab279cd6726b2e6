' Shows the program's configured URL in the MainReporting control when the form loads.
' Placeholders written between pipe characters are filled in first: fixed tokens take the database
' name, the user name and the current month and year. Any other pipe-delimited key is then looked
' up as a parameter ID and replaced with its value. If the URL is empty, a warning naming the
' program alias is shown instead. Each activation maximizes the window again.
Imports System.Text.RegularExpressions
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business

Public Class ReportViewer

    Private Const cnSeparator As String = "|"

    Private Const cnNomBaseDatosID As String = "databaseid"
    Private Const cnNomUserID As String = "userid"
    Private Const cnReportMonth As String = "reportmonth"
    Private Const cnReportYear As String = "reportyear"

    ''' <summary>
    ''' Full markers as they appear in the URL, for example "|userid|".
    ''' </summary>
    Private Const MNomBaseDatosID As String = cnSeparator & cnNomBaseDatosID & cnSeparator
    Private Const MNomUserID As String = cnSeparator & cnNomUserID & cnSeparator
    Private Const MReportMonth As String = cnSeparator & cnReportMonth & cnSeparator
    Private Const MReportYear As String = cnSeparator & cnReportYear & cnSeparator


    Private Sub ConfigForm()

        Me.WindowState = FormWindowState.Normal
        ' Going through Normal first makes the Maximized assignment a real state change even when
        ' the window is already maximized.
        Me.WindowState = FormWindowState.Maximized

    End Sub

    Private Function CheckURL() As Boolean
        Return (Length(ProgramInfo.Url) > 0)
    End Function

    Private Sub LoadURL()
        Dim strUrl As String = ProgramInfo.Url
        If strUrl.Length > 0 Then
            Dim dtParam As DataTable = New General.Parametro().Filter()
            Dim rowsParam() As DataRow
            ' CompareMethod.Text makes token matching case-insensitive. The fixed tokens are
            ' replaced before the generic loop, so they are never looked up as parameters.
            strUrl = Replace(strUrl, MNomBaseDatosID, ExpertisApp.DataBaseName, , , CompareMethod.Text)
            strUrl = Replace(strUrl, MNomUserID, ExpertisApp.Token.UserName, , , CompareMethod.Text)
            strUrl = Replace(strUrl, MReportMonth, Today.Month, , , CompareMethod.Text)
            strUrl = Replace(strUrl, MReportYear, Today.Year, , , CompareMethod.Text)

            ' The lazy match pairs pipes left to right: "a|x|b|y|" yields "|x|" and "|y|".
            Dim mc As MatchCollection = Regex.Matches(strUrl, "\" & cnSeparator & "(.*?)\" & cnSeparator) 'Aqui se filtran las Key's.
            For Each m As Match In mc
                ' Single quotes are doubled so the key stays a valid string literal in the Select
                ' filter. Keys with no matching row stay in the URL unchanged.
                rowsParam = dtParam.Select("IDParametro = '" & m.Groups(1).Value.Replace("'", "''") & "'")
                If rowsParam.Length > 0 Then strUrl = Replace(strUrl, m.Groups(0).Value, rowsParam(0).Item("Valor"), , , CompareMethod.Text)
            Next

            Try
                MainReporting.Navigate(strUrl)
            Catch ex As Exception
                ' Any exception from Navigate is reported to the user as a badly formatted URL.
                ExpertisApp.GenerateMessage("La dirección URL asociada al programa no tiene un formato válido.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub ReportViewer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ConfigForm()
    End Sub

    Private Sub ReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not Me.DesignMode Then

            If CheckURL() Then
                LoadURL()
            Else
                Dim msg As String = "No se ha especificado el campo URL en el programa: |.|Por favor, revise la configuración en el manager de expertis."
                ExpertisApp.GenerateMessage(msg, MessageBoxButtons.OK, MessageBoxIcon.Warning, ProgramInfo.Alias, vbCrLf)
            End If

        End If
    End Sub

End Class
