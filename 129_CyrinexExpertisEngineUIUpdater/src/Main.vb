' Updates an application in place from command-line arguments giving a file prefix and an
' executable name without extension. It waits for running instances of that executable to exit,
' then, in the current directory, replaces each file whose name starts with the prefix by moving
' the prefixed copy onto the unprefixed name, and finally restarts the executable.
Imports System.IO
Imports System.Windows.Forms

Public Class Main

    ''' <summary>
    ''' Método de inicio.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()

        ' Index 0 is the program itself, so fewer than three entries means nothing is done.
        Dim args As String() = Environment.GetCommandLineArgs

        If args Is Nothing OrElse args.Length < 3 Then
            ' Nada
        Else


            ' 0 exe
            ' 1 prefijo
            ' 2 ejecutable
            Dim prefijo, ejecutable As String
            prefijo = args(1)
            ejecutable = args(2)

            For Each proc As Process In Process.GetProcessesByName(ejecutable)
                Try
                    ' Waiting first keeps the target files from being held open; errors while
                    ' waiting are ignored.
                    proc.WaitForExit()
                Catch
                End Try
            Next

            Dim archivo As String
            For Each archivo In Directory.GetFiles(Directory.GetCurrentDirectory, prefijo & "*")
                archivo = Path.GetFileName(archivo)
                ' With prefix "new_", file "new_Engine.dll" yields "Engine.dll".
                Dim archivoActual As String = archivo.Substring(prefijo.Length)
                If File.Exists(archivoActual) Then
                    Try
                        File.Delete(archivoActual)
                    Catch exUnauthorized As UnauthorizedAccessException
                        MessageBox.Show("Debe cerrar todas las instancias de aplicaciones que utilizan el Engine de Expertis para que se complete el proceso de actualización." & _
                            vbNewLine & vbNewLine & exUnauthorized.Message, IO.Path.GetFileNameWithoutExtension(AppDomain.CurrentDomain.FriendlyName), MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ' Stops processing the remaining files, but the executable is still
                        ' restarted.
                        Exit For
                    End Try
                End If
                ' File.Move fails if the destination exists, hence the earlier delete.
                File.Move(archivo, archivoActual)
            Next

            Dim psi As New ProcessStartInfo(ejecutable & ".exe")
            If Not psi Is Nothing Then
                Process.Start(psi)
            End If

        End If

    End Sub

End Class
