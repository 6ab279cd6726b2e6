' Stores one integer size per control name in a small text file under the user's application data
' folder. Both methods build the folder path on first use and keep it in mstrRuta. Saving creates
' the folder when it is missing and overwrites the file. Loading returns 0 when no file exists.
Imports Cyrinex.Expertis.Engine

Public Class GeneralDgrmRecursos
    Private Const cPANELFOLDER As String = "Cyrinex\Expertis\CommandManager"
    Private Const cPANELFILENAME As String = "SizePanel.txt"
    Private mstrRuta As String

    Public Function GetSizePanel(ByVal strControlName As String) As Integer
        Dim file As IO.StreamReader

        If Length(mstrRuta) = 0 Then
            mstrRuta = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cPANELFOLDER)
        End If

        ' For a control named "PnlLeft", the file is "PnlLeft.SizePanel.txt" inside the
        ' cPANELFOLDER folder.
        Dim strPath As String = IO.Path.Combine(mstrRuta, strControlName & "." & cPANELFILENAME)
        If IO.File.Exists(strPath) Then
            file = New IO.StreamReader(strPath)
            Dim strSize As String = file.ReadLine
            file.Close()

            ' Only the first line of the file is read, and CInt converts it to the returned size.
            Return CInt(strSize)
        End If
        Return 0
    End Function

    Public Sub SaveSizePanel(ByVal iSize As Integer, ByVal strControlName As String)
        Dim file As IO.StreamWriter
        If Length(mstrRuta) = 0 Then
            mstrRuta = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cPANELFOLDER)
        End If

        If Not IO.Directory.Exists(mstrRuta) Then
            IO.Directory.CreateDirectory(mstrRuta)
        End If

        Dim strPath As String = IO.Path.Combine(mstrRuta, strControlName & "." & cPANELFILENAME)
        ' CreateText replaces any value saved earlier for the same control.
        file = IO.File.CreateText(strPath)
        file.Write(iSize)
        file.Close()
    End Sub

End Class
