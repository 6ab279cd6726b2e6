' Loads an Excel workbook into the MainExcel web browser control and hides the control's toolbars
' once each navigation completes. The file path comes from the FileName property or, if that is
' empty, from ExcelViewerGeneral.CheckFile on the program URL, which expands URL tokens or prompts
' for a file. ExcelViewerGeneral.CheckRegistryEntries must return True before anything loads; a
' False result closes the MDI parent. Disposing the control ends Excel processes that have no
' window title.
Imports System.Windows.Forms
Imports System.Diagnostics

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class ExcelViewerAdmin
#Region "Private Members"
    Private MFileName As String = String.Empty
    Private xmlFile As String = String.Empty

#End Region
    Public WriteOnly Property FileName() As String
        Set(ByVal value As String)
            MFileName = value
        End Set
    End Property
#Region "Eventos"
    Private Sub ConfigForm()
        Me.WindowState = FormWindowState.Normal
        ' Passing through Normal first forces the Maximized state to be reapplied on every
        ' activation.
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub LoadFile()
        MainExcel.Navigate(MFileName)
    End Sub
    Private Sub ExcelViewerAdmin_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        ConfigForm()
    End Sub
    Private Sub ExcelViewerAdmin_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            If ExcelViewerGeneral.CheckRegistryEntries Then
                ' Nz turns a null program URL into an empty string, so CheckFile falls back to the
                ' file dialog.
                If Length(MFileName) = 0 Then MFileName = ExcelViewerGeneral.CheckFile(Nz(ProgramInfo.Url, String.Empty))
                If Length(MFileName) > 0 Then
                    LoadFile()
                End If
            Else
                ' False is returned only after the user agreed to restart elevated and the new
                ' process was started, so the current MDI parent is closed.
                Me.MdiParent.Close()
            End If
        End If

    End Sub

    Private Sub MainExcel_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles MainExcel.Disposed
        Dim ProcessName As Process() = Process.GetProcessesByName("Excel")
        If ProcessName.Length > 0 Then
            For Each oProcess As Process In ProcessName
                If oProcess.MainWindowTitle = "" Then
                    oProcess.CloseMainWindow()
                    Try
                        oProcess.Kill()
                    Catch ex As Exception
                        ExpertisApp.GenerateMessage("Error en cierre de procesos Excel pendientes: |", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, ex.Message)
                    End Try
                End If
            Next
        End If
    End Sub

#End Region

    Private Sub AxWebBrowser1_NavigateComplete2(ByVal sender As System.Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_NavigateComplete2Event) Handles MainExcel.NavigateComplete2
        ' OLECMDEXECOPT_DONTPROMPTUSER hides the toolbars without showing a confirmation prompt.
        MainExcel.ExecWB(SHDocVw.OLECMDID.OLECMDID_HIDETOOLBARS, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DONTPROMPTUSER)
    End Sub
End Class
