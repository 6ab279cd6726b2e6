''' <summary>
''' Exposes the Win32 ShellExecuteA function from shell32.dll, which takes ANSI strings, to the rest
''' of the program.
''' </summary>
Module ClientesGeneral

    Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As IntPtr, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Long

End Module
