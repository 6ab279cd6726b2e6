' Shows any object as colored XML in a modal dialog. AbrirFormulario stores the object and opens
' the form. The Load handler serializes the object into the rich text box and calls
' FormatearTextoXML, which runs once because of the mblnColoreado flag. FormatearTextoXML paints
' all text black and every delimiter blue, then walks the text tag by tag. It hands each tag's
' full text to FormatColorPorBusqueda, which paints the name between the delimiters red wherever
' that tag text occurs.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class frmVisorXML
    Protected mObject As Object

    Protected cnCOLOR_DEFAULT As Drawing.Color = Drawing.Color.Black
    Protected cnCOLOR_LIMITADORES As Drawing.Color = Drawing.Color.Blue
    Protected cnCOLOR_NAME_NODE As Drawing.Color = Drawing.Color.Red

    Private ETIQ_INI_CAB_XML As String = "<?"
    Private ETIQ_FIN_CAB_XML As String = "?>"
    Private ETIQ_INI_XML_2 As String = "</"
    Private ETIQ_INI_XML_1 As String = "<"
    Private ETIQ_FIN_XML As String = ">"

    ''' <summary>
    ''' Set in FormatearTextoXML's Finally block, so coloring is attempted at most once per form
    ''' instance, even when it fails.
    ''' </summary>
    Protected mblnColoreado As Boolean

    Public Overridable Sub AbrirFormulario(ByVal Obj As Object)
        mObject = Obj
        ShowDialog()
    End Sub

    Protected Overridable Sub frmVisorXML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            If Not mObject Is Nothing Then
                Dim oSer As New System.Xml.Serialization.XmlSerializer(mObject.GetType())
                Dim sw As New IO.StringWriter
                ' The namespace set holding a single empty qualified name keeps the serializer
                ' from writing the default xsi/xsd namespace declarations on the root element.
                oSer.Serialize(sw, mObject, New System.Xml.Serialization.XmlSerializerNamespaces(New System.Xml.XmlQualifiedName() {New System.Xml.XmlQualifiedName()}))
                Me.rtxtTexto.Text = sw.ToString()
                Me.FormatearTextoXML()
                ' Coloring leaves a selection behind, so the caret is returned to the start.
                Me.rtxtTexto.SelectionStart = 0
                Me.rtxtTexto.SelectionLength = 0
            End If
        End If
    End Sub

    Protected Overridable Sub FormatearTextoXML()
        Try
            If mblnColoreado Then Exit Sub

            Me.rtxtTexto.SelectionStart = 0
            Me.rtxtTexto.SelectionLength = Len(Me.rtxtTexto.Text)
            Me.rtxtTexto.SelectionColor = cnCOLOR_DEFAULT

            ' Longer delimiters come before their one-character prefixes, but all of them get the
            ' same blue, so overlapping matches do no harm.
            Dim aParaColoredar() As String = {ETIQ_INI_CAB_XML, ETIQ_INI_XML_2, ETIQ_INI_XML_1, ETIQ_FIN_XML, ETIQ_FIN_CAB_XML}
            Dim i As Integer

            For i = 0 To aParaColoredar.Length - 1
                FormatColorPorBusqueda(aParaColoredar(i), cnCOLOR_LIMITADORES)
            Next


            Dim strTexto As String = Me.rtxtTexto.Text
            Dim i_Ini As Integer
            Dim i_fin As Integer
            Dim intStart As Integer
            Dim strTexto2 As String
            Dim strTexto3 As String

            ' Locates the header; when the text has no "<?...?>" header, i_Ini and i_fin stay 0
            ' and nothing is colored red here.
            If strTexto.IndexOf(ETIQ_INI_CAB_XML, intStart) >= 0 Then
                i_Ini = strTexto.IndexOf(ETIQ_INI_CAB_XML, intStart)
                intStart = i_Ini + 1
            End If

            If strTexto.IndexOf(ETIQ_FIN_CAB_XML) >= 0 Then
                i_fin = strTexto.IndexOf(ETIQ_FIN_CAB_XML, intStart)
            End If

            If (i_fin - i_Ini) > 0 Then
                ' Mid is 1-based, so i_Ini + 1 starts at the "<" found by the 0-based IndexOf.
                strTexto2 = Mid(strTexto, i_Ini + 1, i_fin + Length(ETIQ_FIN_CAB_XML) + 1 - (i_Ini + 1))
                FormatColorPorBusqueda(strTexto2, cnCOLOR_NAME_NODE, True)
            End If

            intStart = i_fin + Length(ETIQ_FIN_CAB_XML) + 1

            Do While intStart <= strTexto.Length
                ' A closing tag "</" is preferred; if it lies beyond the next ">", the check below
                ' switches to the nearer opening "<".
                If strTexto.IndexOf(ETIQ_INI_XML_2, intStart) >= 0 Then
                    i_Ini = strTexto.IndexOf(ETIQ_INI_XML_2, intStart)
                ElseIf strTexto.IndexOf(ETIQ_INI_XML_1) >= 0 Then
                    i_Ini = strTexto.IndexOf(ETIQ_INI_XML_1, intStart)
                End If

                If strTexto.IndexOf(ETIQ_FIN_XML) >= 0 Then
                    i_fin = strTexto.IndexOf(ETIQ_FIN_XML, intStart)
                End If

                ' Example: after "<a>", the remaining text "<b>x</b>" gives "</" past the ">" of
                ' "<b>", so i_fin < i_Ini and the search falls back to "<" to take "<b>".
                If i_fin - i_Ini < 0 Then
                    If strTexto.IndexOf(ETIQ_INI_XML_1) >= 0 Then
                        i_Ini = strTexto.IndexOf(ETIQ_INI_XML_1, intStart)
                    End If
                End If

                If (i_fin - i_Ini) > 0 Then
                    strTexto3 = Mid(strTexto, i_Ini + 1, i_fin + Length(ETIQ_FIN_XML) + 1 - (i_Ini + 1))
                    FormatColorPorBusqueda(strTexto3, cnCOLOR_NAME_NODE, True)
                End If

                intStart = i_fin + 1

                ' With no ">" left, i_fin is -1 and intStart was just reset to 0, so without this
                ' exit the scan would restart from the top.
                If i_fin = -1 Then
                    Exit Do
                End If
            Loop

        Catch ex As Exception
        Finally
            mblnColoreado = True
        End Try
    End Sub

    Private Sub FormatColorPorBusqueda(ByVal strTexto As String, ByVal oColor As Drawing.Color,
                                       Optional ByVal blnEtiqueta As Boolean = False)
        Dim pos As Integer
        Dim strDummy As String
        Dim i_Ini_Etiqueta As Integer
        Dim i_Fin_Etiqueta As Integer
        Dim i_Ini As Integer

        ' Nothing to search in an empty box.
        If Length(Me.rtxtTexto.Text) = 0 Then Exit Sub

        strDummy = Me.rtxtTexto.Text

        ' The loop ends when IndexOf returns -1, which makes pos negative.
        Do While (pos >= 0 AndAlso pos <= rtxtTexto.Text.Length)
            pos = strDummy.IndexOf(strTexto, pos)

            If pos >= 0 Then
                If blnEtiqueta Then


                    ' The two-character delimiters are tested first because "<" and ">" are
                    ' prefixes or suffixes of them.
                    If Strings.Left(strTexto, Length(ETIQ_INI_CAB_XML)) = ETIQ_INI_CAB_XML Then
                        i_Ini_Etiqueta = Length(ETIQ_INI_CAB_XML)
                    ElseIf Strings.Left(strTexto, Length(ETIQ_INI_XML_2)) = ETIQ_INI_XML_2 Then
                        i_Ini_Etiqueta = Length(ETIQ_INI_XML_2)
                    ElseIf Strings.Left(strTexto, Length(ETIQ_INI_XML_1)) = ETIQ_INI_XML_1 Then
                        i_Ini_Etiqueta = Length(ETIQ_INI_XML_1)
                    End If

                    If Strings.Right(strTexto, Length(ETIQ_FIN_CAB_XML)) = ETIQ_FIN_CAB_XML Then
                        i_Fin_Etiqueta = Length(ETIQ_FIN_CAB_XML)
                    ElseIf Strings.Right(strTexto, Length(ETIQ_FIN_XML)) = ETIQ_FIN_XML Then
                        i_Fin_Etiqueta = Length(ETIQ_FIN_XML)
                    End If


                    i_Ini = pos + i_Ini_Etiqueta

                    Me.rtxtTexto.SelectionStart = i_Ini
                    ' Example: "</Nombre>" found at 40 skips 2 leading and 1 trailing characters,
                    ' selecting 6 characters from 42, just "Nombre".
                    Me.rtxtTexto.SelectionLength = Len(strTexto) - i_Ini_Etiqueta - i_Fin_Etiqueta
                    Me.rtxtTexto.SelectionColor = oColor
                Else
                    Me.rtxtTexto.SelectionStart = pos
                    Me.rtxtTexto.SelectionLength = Len(strTexto)
                    Me.rtxtTexto.SelectionColor = oColor
                End If

                ' Jumping past the whole match guarantees progress and keeps matches from
                ' overlapping.
                pos = pos + Len(strTexto)
            End If
        Loop

    End Sub

End Class
