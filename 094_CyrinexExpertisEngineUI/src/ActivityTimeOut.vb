#Region " Imports "

Imports System.Runtime.InteropServices

#End Region

Public Class ActivityTimeOut

#Region " Detecting inactivity "

    '-----------------------------------------------------------------------------------------------------------
    ' Declaración de una estructura que se utilizará para pasar y obtener información como parámetros a la función del sistema GetLastInputInfo.
    ' La estructura será inicializada con los valores de tiempo del último movimiento del ratón o utilización del teclado 
    ' Desde el sistema windows. 
    '----------------------------------------------------------------------------------------------------------- 

    Private Structure LASTINPUTINFO
        Public cbSize As Integer
        ' La función necesita que se le facilite el tamaño de esta estructura 
        Public dwTime As Integer
        ' Aquí pondrá los milisegundos en que se efectuó la utilización del sistema por última vez
    End Structure

    '--------------------------------------------------------------------------------------------------------------- 
    ' Declaracion de una función de windows que permite obtener el tiempo de inactividad (en milisegundos) 
    '--------------------------------------------------------------------------------------------------------------- 
    Private Declare Function GetLastInputInfo Lib "User32.dll" (ByRef plii As LASTINPUTINFO) As Boolean

    '--------------------------------------------------------------------- 
    ' Obtiene la cantidad de milisegundos transcurridos desde la última utilización del sistema 
    '--------------------------------------------------------------------- 
    Public Shared Function GetIdleTime() As Integer
        Dim LastIidleTime As Integer
        Dim inputInfo As New LASTINPUTINFO()
        ' The size must be set before the call, or the function rejects the structure and
        ' reports failure.
        inputInfo.cbSize = Marshal.SizeOf(inputInfo)

        If GetLastInputInfo(inputInfo) Then
            ' Both values count milliseconds since the system started. For example, 120000 now
            ' minus 90000 at the last input gives 30000 ms idle.
            LastIidleTime = Environment.TickCount - inputInfo.dwTime
        End If

        ' Returns 0 when the call fails, the same value as no idle time.
        Return LastIidleTime
    End Function

#End Region
End Class
