''' <summary>
''' Holds the shared file-dialog filter text and action declarations. CDLGDefaultFilterIndex splits
''' CDLGFilterList on "#" into six entries and returns the 1-based position of the first entry
''' containing "(*.ext)". For example, "jpg" gives 2, "bmp" gives 1, and an empty extension matches
''' "(*.*)" and gives 6. Matching ignores case, an unmatched extension returns 0, and any exception
''' is shown in a message box.
''' </summary>
Module GeneralDatosEmpresa
    Public Const CDLGFilterList As String = "Imagen de mapa de bits (*.bmp)|*.bmp|#Imagen JPEG (*.jpg)|*.jpg|#Imagen GIF (*.gif)|*.gif|#Icono (*.ico)|*.ico|#Archivo WMF(*.wmf)|*.wmf|#Todos los archivos (*.*)|*.*"

    Public Enum enumAccion As Integer
        Calendario = 1000
        Logo = 1001
    End Enum

    Public Structure Action
        Dim Name As String
        Dim ID As Long
    End Structure
    Public marrActions() As GeneralDatosEmpresa.Action
    Public mlngActionsCount As Long

#Region "Temas relacionados con el Cuadro de dialogo Estándar"
    Public Function CDLGDefaultFilterIndex(ByVal strExt As String) As Integer
        Try
            Dim arrFilter As String()
            Dim i As Long
            Dim strWildCard As String
            arrFilter = Split(CDLGFilterList, "#", , CompareMethod.Text)
            If Len(strExt) > 0 Then
                strWildCard = "(*." & strExt & ")"
            Else
                strWildCard = "(*.*)"
            End If
            For i = LBound(arrFilter) To UBound(arrFilter)
                If InStr(1, arrFilter(i), strWildCard, CompareMethod.Text) <> 0 Then
                    CDLGDefaultFilterIndex = i + 1
                    Exit For
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function
#End Region
End Module
