' A user control that edits formula text in a rich text box and colours its parts: reserved words,
' the formula's own ID, comment lines, and the characteristics and subformulas that
' CfgMaestroFormula.GetComponentesFormula reports for the text. When only IDFormula is set,
' loading the control reads the stored text and description by that ID. Context-menu commands open
' AdvSearch dialogs, and the chosen ID is inserted at the caret, after which the components are
' fetched again and the text is recoloured. A left click followed by a second one before Timer1
' has ticked twice raises DoubleClickFormula with the word under the caret. The edited text is
' copied back into Formula only when focus is lost. Option Compare Text makes the string
' comparisons with = and Select Case below ignore case.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Configurador
Imports Cyrinex.Expertis.Business.Negocio

Public Class EditorFormula

#Region "Eventos"

    ''' <summary>
    ''' Both events are raised only from mnuVisualizarFormula_Click: DescargarFormula with the
    ''' current formula ID, then CargarFormula with the selected text.
    ''' </summary>
    Public Event CargarFormula(ByVal IDFormula As String)
    Public Event DescargarFormula(ByVal IDFormula As String)
    ''' <summary>
    ''' The word is passed ByRef, so a handler can change the string it receives.
    ''' </summary>
    Public Event DoubleClickFormula(ByRef Texto As String)
    ''' <summary>
    ''' Raised from EditorFormula_LostFocus, which runs both when the control loses focus and when
    ''' the inner rich text box does.
    ''' </summary>
    Public Event LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

#Region "Variables de Clase"

    ' Colores asignables a las palabras del texto
    Private cnCOLOR_DEFAULT As System.Drawing.Color = Drawing.Color.Black
    ''' <summary>
    ''' Formatear applies these colours in a fixed order, and a later FormatColor call overwrites an
    ''' earlier one on the same text: reserved words, then the formula ID, then comment lines, then
    ''' characteristics and subformulas.
    ''' </summary>
    Private cnCOLOR_PALABRA_RESERVADA As System.Drawing.Color = Drawing.Color.Blue
    Private cnCOLOR_TABLA_BOOLEAN As System.Drawing.Color = Drawing.Color.Magenta
    Private cnCOLOR_FORMULA_CABECERA As System.Drawing.Color = Drawing.Color.Red
    Private cnCOLOR_CARACERISTICA_TIPO_VALOR As System.Drawing.Color = Drawing.Color.Green
    Private cnCOLOR_CARACERISTICA_TIPO_FORMULA As System.Drawing.Color = Drawing.Color.Olive
    Private cnCOLOR_SUBFORMULA As System.Drawing.Color = Drawing.Color.Orange
    Private cnCOLOR_COMENTARIO As System.Drawing.Color = Drawing.Color.Gray

    ''' <summary>
    ''' Passed unchanged to frmVisorFormulas.AbrirVisorFormulas when the formula is viewed.
    ''' </summary>
    Private mblnMostrarVisor As Boolean
    ''' <summary>
    ''' Filled only by LoadEditor from the DescFormula column.
    ''' </summary>
    Private mstrDescFormula As String
    Private mIDFormula As String
    ''' <summary>
    ''' Set through the Formula property and refreshed from the text box on lost focus; edits and
    ''' insertions do not update it until then.
    ''' </summary>
    Private mFormula As String
    ''' <summary>
    ''' Result of GetComponentesFormula; Formatear reads its IDCaracteristica, TipoCaracteristica
    ''' and IDSubFormula columns.
    ''' </summary>
    Private mdtComponentesFormula As DataTable

    ''' <summary>
    ''' mContCliks counts left clicks and mContTiks counts Timer1 ticks; together they detect a
    ''' double click in rtbFormula_MouseDown and Timer1_Tick.
    ''' </summary>
    Private mContCliks As Integer
    Private mContTiks As Integer
    ''' <summary>
    ''' Table ID found by BuscarNombreTabla; it is kept only while advCaracteristicasTabla's search
    ''' is open and is used as its IDTabla filter.
    ''' </summary>
    Private mstrIDTabla As String
    ''' <summary>
    ''' Chosen by the characteristic menu items before the search opens;
    ''' advCaracteristicas_SetPredefinedFilter filters by it.
    ''' </summary>
    Private mTipoCaracteristica As enumTipoCaracteristica

#End Region

#Region "Propiedades"

    Public Property MostrarVisor() As Boolean
        Get
            Return mblnMostrarVisor
        End Get
        Set(ByVal Value As Boolean)
            mblnMostrarVisor = Value
        End Set
    End Property

    Public ReadOnly Property DescFormula() As String
        Get
            Return mstrDescFormula
        End Get
    End Property

    Public Property SoloLectura() As Boolean
        Get
            Return rtbFormula.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            rtbFormula.ReadOnly = Value
        End Set
    End Property

    Public Property IDFormula() As String
        Get
            Return mIDFormula
        End Get
        Set(ByVal Value As String)
            mIDFormula = Value
        End Set
    End Property

    ''' <summary>
    ''' Components are loaded, and the text coloured, only when the text is non-empty and IDFormula
    ''' is already set, so set IDFormula before Formula.
    ''' </summary>
    Public Property Formula() As String
        Get
            Return mFormula
        End Get
        Set(ByVal Value As String)
            mFormula = Value
            rtbFormula.Text = mFormula
            If Length(mFormula) > 0 Then
                LoadCaracteristicas()
            End If
        End Set
    End Property

    Public ReadOnly Property ComponentesFormula() As DataTable
        Get
            Return mdtComponentesFormula
        End Get
    End Property

#End Region

#Region "Eventos del control"

    ''' <summary>
    ''' Skipped in the designer, because LoadEditor reads data through CfgMaestroFormula.
    ''' </summary>
    Private Sub EditorFormula_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEditor()
            LoadAdvSearchs()
        End If
    End Sub

#End Region

#Region "Métodos públicos"

    ''' <summary>
    ''' Reads stored data only when an ID is set and no text has been given yet. Concatenating
    ''' String.Empty turns DBNull columns into "". Assigning through Formula, not the field, also
    ''' fills the text box and triggers colouring.
    ''' </summary>
    Public Sub LoadEditor()
        If Length(mIDFormula) > 0 AndAlso Length(mFormula) = 0 Then
            Dim dt As DataTable = New CfgMaestroFormula().SelOnPrimaryKey(mIDFormula)
            If dt.Rows.Count > 0 Then
                Me.Formula = dt.Rows(0)("Formula") & String.Empty
                mstrDescFormula = dt.Rows(0)("DescFormula") & String.Empty
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each call toggles the legend. The swatch colours are copied from the class colour fields
    ''' only when it becomes visible.
    ''' </summary>
    Public Sub LoadLeyendaColores()
        FraLeyenda.Visible = Not FraLeyenda.Visible
        If FraLeyenda.Visible Then
            pnlCaracTipoValor.BackColor = cnCOLOR_CARACERISTICA_TIPO_VALOR
            pnlCaracTipoFormula.BackColor = cnCOLOR_CARACERISTICA_TIPO_FORMULA
            pnlSubformula.BackColor = cnCOLOR_SUBFORMULA
        End If
    End Sub

    ''' <summary>
    ''' If either the ID or the text is empty, nothing happens, and the previous component table and
    ''' colours stay in place.
    ''' </summary>
    Public Sub LoadCaracteristicas()
        If Length(mIDFormula) > 0 AndAlso Length(rtbFormula.Text) > 0 Then
            Dim oData As New CfgMaestroFormula.DataGetComponentesFormula(mIDFormula, rtbFormula.Text)
            mdtComponentesFormula = ExpertisApp.ExecuteTask(Of _
                CfgMaestroFormula.DataGetComponentesFormula, DataTable)( _
                    AddressOf CfgMaestroFormula.GetComponentesFormula, _
                    oData)
            Formatear()
        End If
    End Sub

    ''' <summary>
    ''' The column names set here match the ones the SelectionChanged handlers read from the
    ''' selected rows.
    ''' </summary>
    Private Sub LoadAdvSearchs()
        advCaracteristicas.EntityName = "Caracteristica"
        advCaracteristicas.SecondaryDataFields = "IDCaracteristica"
        advFormulas.EntityName = "CfgMaestroFormula"
        advFormulas.SecondaryDataFields = "IDFormula"
        advTablas.EntityName = "CfgTablaCabecera"
        advTablas.SecondaryDataFields = "IDTabla"
        advCaracteristicasTabla.EntityName = "CfgTablaCaracteristica"
        advCaracteristicasTabla.SecondaryDataFields = "IDCaracteristica"
    End Sub

#End Region

#Region "Métodos privados"

    ''' <summary>
    ''' Routes the inner box's focus loss through the same handler, so mFormula is synced in both
    ''' cases.
    ''' </summary>
    Private Sub rtbFormula_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbFormula.LostFocus
        EditorFormula_LostFocus(Me, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Rebuilds all colouring from scratch, using mIDFormula, the component table and the current
    ''' text.
    ''' </summary>
    Private Sub Formatear()
        Dim strTextoFormula As String
        Dim r As Integer

        ' Resets the whole text to black first, so colours from an earlier pass don't remain on
        ' words that no longer match.
        rtbFormula.SelectionStart = 0
        rtbFormula.SelectionLength = Len(rtbFormula.Text)
        rtbFormula.SelectionColor = cnCOLOR_DEFAULT

        ' The reserved-word list is fetched again on every formatting pass.
        Dim palabrasReservadas As String() = ExpertisApp.ExecuteTask(Of Object, String())(AddressOf CfgMaestroFormula.GetPalabrasReservadas, Nothing)

        For r = 0 To palabrasReservadas.Length - 1
            Select Case (palabrasReservadas(r))
                ' Matching here ignores case, because of Option Compare Text.
                Case "TABLA", "TRUE", "FALSE"
                    FormatColor(palabrasReservadas(r), cnCOLOR_TABLA_BOOLEAN)
                Case Else
                    FormatColor(palabrasReservadas(r), cnCOLOR_PALABRA_RESERVADA)
            End Select
        Next r

        ' Occurrences of the formula's own ID are coloured as the header, for example the "ID = "
        ' that mnuIDFormula_Click inserts.
        FormatColor(mIDFormula, cnCOLOR_FORMULA_CABECERA)

        ' color para los comentarios
        For Each strTextoFormula In rtbFormula.Lines
            ' A line whose first non-blank character is an apostrophe counts as a comment, and the
            ' whole line is searched and greyed.
            If Strings.Left(Trim(strTextoFormula), 1) = "'" Then
                FormatColor(strTextoFormula, cnCOLOR_COMENTARIO)
            End If
        Next

        If Not IsNothing(mdtComponentesFormula) Then

            Dim dr As DataRow

            For Each dr In mdtComponentesFormula.Rows
                If Length(dr("IDCaracteristica")) > 0 Then
                    ' Only the Valor and Formula types get a colour; rows of any other type are
                    ' left as they are.
                    Select Case CType(dr("TipoCaracteristica"), enumTipoCaracteristica)
                        Case enumTipoCaracteristica.Valor
                            FormatColor(CStr(dr("IDCaracteristica")), cnCOLOR_CARACERISTICA_TIPO_VALOR)
                        Case enumTipoCaracteristica.Formula
                            FormatColor(CStr(dr("IDCaracteristica")), cnCOLOR_CARACERISTICA_TIPO_FORMULA)
                    End Select
                End If

                If Length(dr("IDSubFormula")) > 0 Then
                    FormatColor(CStr(dr("IDSubFormula")), cnCOLOR_SUBFORMULA)
                End If
            Next
        End If

    End Sub

    '############# FUNCION PARA FORMATEAR COLORES #############
    ' 
    ' Entradas:     strTexto
    '               nColor
    ' Salidas:      Ninguna
    ' 
    ' Funcionalidad: Esta función busca en el RTB todas las apariciones
    '               de strTexto y en todas y cada una asigna el color nColor
    ' 
    ' Llamado por:  Formatear
    Private Sub FormatColor(ByVal strTexto As String, ByVal oColor As System.Drawing.Color)
        ' Colours every whole-word occurrence of strTexto, one Find per match. No MatchCase flag
        ' is passed, so Find ignores case. nPos starts at -2 to mark the first search, which
        ' begins at 0; -1 is Find's "not found" result and ends the loop.
        Dim bEOF As Boolean
        Dim nPos As Integer
        bEOF = False
        nPos = -2
        While Not bEOF
            If nPos = -2 Then
                nPos = rtbFormula.Find(strTexto.ToUpper, 0, RichTextBoxFinds.WholeWord)
            Else
                ' si buscamos a partir de una posición desbordamos el len de la cadena
                If nPos + Len(strTexto) >= Length(rtbFormula.Text) Then
                    ' Stops once the next start position would reach the text length. For example,
                    ' searching "B" in the 5-character "A + B" finds it at 4, then 4+1 >= 5 ends
                    ' the loop.
                    nPos = -1
                Else
                    ' Resumes just past the previous match, so each occurrence is coloured once.
                    nPos = rtbFormula.Find(strTexto.ToUpper, nPos + Len(strTexto), RichTextBoxFinds.WholeWord)
                End If
            End If

            If nPos = -1 Then
                bEOF = True
            Else
                rtbFormula.SelectionStart = nPos
                rtbFormula.SelectionLength = Len(strTexto)
                rtbFormula.SelectionColor = oColor
            End If
        End While
    End Sub

    ' Determina palabra catalogada cuando se hace click en ella
    Private Sub rtbFormula_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles rtbFormula.MouseDown
        ' The right button only shows the menu; double-click detection uses the left button alone.
        If e.Button = MouseButtons.Right Then
            ' para el modo boton derecho (manejar menu)
            ctxmnuEditor.Show()
        ElseIf e.Button = MouseButtons.Left Then
            ' The first click resets the tick count and starts Timer1. A second click while the
            ' timer is still enabled counts as a double click. Timer1_Tick clears the count after
            ' the second tick, which bounds how long the pair may take.
            mContCliks = mContCliks + 1
            If mContCliks = 1 Then
                mContTiks = 0
                Timer1.Start()
            End If
            ' The counters are reset after raising the event, so the next click starts a new pair.
            If mContCliks > 1 AndAlso Timer1.Enabled Then
                Dim oText As String = SelectWord()
                RaiseEvent DoubleClickFormula(oText)
                mContCliks = 0
                mContTiks = 0
            End If
        End If
    End Sub

    ' Selecciona la palabra sobre la que se esta situado
    Private Function SelectWord() As String
        ' SelectionStart is 0-based but Mid is 1-based, so Mid(texto, st, 1) is the character just
        ' before the caret. The word is bounded by characters that CaracterEspecial or
        ' CaracterComillasDobles accept, each checked by a separate ExecuteTask call.
        Dim st As Integer
        Dim en As Integer
        Dim texto As String
        st = rtbFormula.SelectionStart()
        texto = rtbFormula.Text
        ' With the caret at 0 or 1, no backward scan is done. At 0 the function returns Nothing.
        If st > 1 Then
            Do Until EsCaracterEspecial(CChar(Mid(texto, st, 1))) = True _
                OrElse EsCaracterComillasDobles(CChar(Mid(texto, st, 1))) = True
                st = st - 1
                If st <= 1 Then Exit Do
            Loop
            ' If the scan stopped on a delimiter, st moves forward one to the word's first
            ' character. If it stopped at position 1, that character is kept.
            If st > 1 Then
                st = st + 1
            End If
        End If
        en = st
        Dim longtexto As Integer
        longtexto = Len(texto)
        If en > 0 Then
            Do Until EsCaracterEspecial(CChar(Mid(texto, en, 1))) = True _
                OrElse EsCaracterComillasDobles(CChar(Mid(texto, en, 1))) = True
                en = en + 1
                If en > longtexto Then Exit Do
            Loop
            ' If the scan stopped on a delimiter, en moves back to the last word character. If it
            ' ran past the end, Mid clamps the length to the text.
            If en <= longtexto Then
                en = en - 1
            End If

            texto = Mid(texto, st, en - st + 1)
            en = rtbFormula.Find(texto, st - 1, RichTextBoxFinds.WholeWord)
            ' Converts the 1-based word start back to a 0-based caret position.
            rtbFormula.SelectionStart = st - 1
            Return texto
        End If
    End Function

    Private Function EsCaracterEspecial(ByVal caracter As Char) As Boolean
        Return ExpertisApp.ExecuteTask(Of Char, Boolean)(AddressOf CfgMaestroFormula.CaracterEspecial, caracter)
    End Function

    Private Function EsCaracterComillasDobles(ByVal caracter As Char) As Boolean
        Return ExpertisApp.ExecuteTask(Of Char, Boolean)(AddressOf CfgMaestroFormula.CaracterComillasDobles, caracter)
    End Function

    ''' <summary>
    ''' Runs only while a first click is pending; the second tick cancels it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        mContTiks = mContTiks + 1
        If mContTiks > 1 Then
            Timer1.Stop()
            mContTiks = 0
            mContCliks = 0
        End If
    End Sub

#End Region

#Region "Control de búsquedas"

    ''' <summary>
    ''' Each search is bound to its entity in LoadAdvSearchs, and its SelectionChanged handler
    ''' inserts the chosen ID.
    ''' </summary>
    Private WithEvents advCaracteristicas As New AdvSearch
    Private WithEvents advFormulas As New AdvSearch
    Private WithEvents advTablas As New AdvSearch
    Private WithEvents advCaracteristicasTabla As New AdvSearch


    ''' <summary>
    ''' In read-only mode every command except mnuVisualizarFormula is hidden, leaving viewing as
    ''' the only action; otherwise all are shown again.
    ''' </summary>
    Private Sub ctxmnuEditor_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxmnuEditor.Popup
        Dim i As Integer
        For i = 0 To ctxmnuEditor.Commands.Count - 1
            If ctxmnuEditor.Commands.Item(i).Key <> "mnuVisualizarFormula" Then
                If rtbFormula.ReadOnly Then
                    ctxmnuEditor.Commands.Item(i).Visible = Janus.Windows.UI.InheritableBoolean.False
                Else
                    ctxmnuEditor.Commands.Item(i).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Views the selected text, not the whole formula; with no selection an empty string is passed.
    ''' </summary>
    Private Sub mnuVisualizarFormula_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuVisualizarFormula.Click
        RaiseEvent DescargarFormula(mIDFormula)
        Dim oVisor As New frmVisorFormulas
        Dim strFormula As String = rtbFormula.SelectedText
        RaiseEvent CargarFormula(strFormula)
        oVisor.AbrirVisorFormulas(strFormula, mblnMostrarVisor)
    End Sub

    Private Sub mnuIDFormula_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuIDFormula.Click
        AgregarTextoFormula(mIDFormula & " = ")
    End Sub

    ''' <summary>
    ''' mTipoCaracteristica is set before the search opens so that the predefined filter restricts
    ''' it to that characteristic type. mnuCaractEvaluada_Click does the same with Formula.
    ''' </summary>
    Private Sub mnuCaractComercial_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuCaractComercial.Click
        mTipoCaracteristica = enumTipoCaracteristica.Valor
        advCaracteristicas.OpenAdvancedSearch()
    End Sub

    Private Sub mnuCaractEvaluada_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuCaractEvaluada.Click
        mTipoCaracteristica = enumTipoCaracteristica.Formula
        advCaracteristicas.OpenAdvancedSearch()
    End Sub

    Private Sub mnuFormula_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuFormula.Click
        advFormulas.OpenAdvancedSearch()
    End Sub

    Private Sub mnuTabla_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuTabla.Click
        advTablas.OpenAdvancedSearch()
    End Sub

    Private Sub mnuCaractTabla_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles mnuCaractTabla.Click
        ' The search opens only when a table name was found before the caret. Otherwise nothing
        ' opens, and BuscarNombreTabla may already have shown a message.
        mstrIDTabla = BuscarNombreTabla()
        If Length(mstrIDTabla) > 0 Then
            advCaracteristicasTabla.OpenAdvancedSearch()
            mstrIDTabla = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Replacing Text drops the selection and colouring, so the caret is saved first and
    ''' LoadCaracteristicas recolours afterwards. In a non-empty text the insertion is wrapped in
    ''' single spaces. For example, "A = B" with the caret at 5 and "C" becomes "A = B C ", and the
    ''' caret ends at 5+1+2 = 8.
    ''' </summary>
    Private Sub AgregarTextoFormula(ByVal strTexto As String)
        Dim oldPos As Integer = rtbFormula.SelectionStart

        If Length(rtbFormula.Text) > 0 Then
            ' Caso especial en el cual cuando hay una palabra siguiente e insertamos una txt a agregar
            ' El Invalidate del richbox coloca en la posición actual la palabra siguente
            Dim texto As String = rtbFormula.Text
            ' When exactly "IDCaracteristica" (any case) remains after the caret, the insertion
            ' moves past it.
            If texto.Substring(oldPos) = "IDCaracteristica" Then
                oldPos = oldPos + Length("IDCaracteristica")
            End If
            rtbFormula.Text = texto.Substring(0, oldPos) + Space(1) + strTexto + Space(1) + texto.Substring(oldPos)
            ' Fin Caso especial
        Else
            rtbFormula.Text = strTexto
        End If
        LoadCaracteristicas()
        oldPos = oldPos + Length(strTexto) + 2
        rtbFormula.SelectionStart = oldPos
    End Sub

    ''' <summary>
    ''' Takes the text between the first two double quotes after the last "TABLA" before the caret.
    ''' For example, with `TABLA("T1","IDCaracteristica"` before the caret, the quotes at 6 and 9
    ''' give Substring(7, 2) = "T1". Without TABLA a message is shown and "" is returned; with fewer
    ''' than two quotes "" is returned silently.
    ''' </summary>
    Private Function BuscarNombreTabla() As String
        Dim strTabla As String = String.Empty
        Dim pos As Integer = rtbFormula.SelectionStart
        Dim texto As String = rtbFormula.Text.Substring(0, pos)
        ' String.LastIndexOf is not affected by Option Compare Text, so this match is
        ' case-sensitive.
        Dim tabLastIndex As Integer = texto.LastIndexOf("TABLA")

        If tabLastIndex < 0 Then
            ExpertisApp.GenerateMessage("Debe indicar una Tabla antes de utilizar esta opción.")
        Else
            Dim ojccLast As Integer = texto.IndexOf("""", tabLastIndex)
            Dim ojccFirst As Integer = texto.IndexOf("""", ojccLast + 1)
            If ojccLast >= 0 AndAlso ojccFirst > ojccLast Then
                strTabla = texto.Substring(ojccLast + 1, ojccFirst - ojccLast - 1)
            End If
        End If
        Return strTabla
    End Function

    ''' <summary>
    ''' Each selection handler inserts only the first selected row.
    ''' </summary>
    Private Sub advCaracteristicas_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advCaracteristicas.SelectionChanged
        If Not e.Selected Is Nothing AndAlso Not e.Selected.Rows Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            AgregarTextoFormula(CStr(e.Selected.Rows(0)("IDCaracteristica")))
        End If
    End Sub

    Private Sub advFormulas_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advFormulas.SelectionChanged
        If Not e.Selected Is Nothing AndAlso Not e.Selected.Rows Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            AgregarTextoFormula(CStr(e.Selected.Rows(0)("IDFormula")))
        End If
    End Sub

    Private Sub advTablas_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advTablas.SelectionChanged
        If Not e.Selected Is Nothing AndAlso Not e.Selected.Rows Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            Dim strIDCaract1 As String
            Dim strIDCaract2 As String
            Dim strAscDesc1 As String = String.Empty
            Dim strAscDesc2 As String = String.Empty

            ' Concatenating String.Empty turns DBNull into "", so missing characteristics become
            ' empty arguments.
            strIDCaract1 = e.Selected.Rows(0)("IDCaracteristica1") & String.Empty
            strIDCaract2 = e.Selected.Rows(0)("IDCaracteristica2") & String.Empty

            ' The "=" operator is written only for characteristics that are present. For example,
            ' table T1 with only IDCaracteristica1 = L inserts
            ' TABLA("T1","IDCaracteristica","L","","=","").
            If Length(strIDCaract1) > 0 Then
                strAscDesc1 = "="
            End If
            If Length(strIDCaract2) > 0 Then
                strAscDesc2 = "="
            End If
            Dim tempText As String = "TABLA(""" & e.Selected.Rows(0)("IDTabla") & """,""" & "IDCaracteristica"""
            tempText &= ",""" & strIDCaract1 & """,""" & strIDCaract2 & """,""" & strAscDesc1 & """,""" & strAscDesc2 & """)"

            AgregarTextoFormula(tempText)
        End If
    End Sub

    Private Sub advCaracteristicasTabla_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advCaracteristicasTabla.SelectionChanged
        If Not e.Selected Is Nothing AndAlso Not e.Selected.Rows Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            AgregarTextoFormula(CStr(e.Selected.Rows(0)("IDCaracteristica")))
        End If
    End Sub

    ''' <summary>
    ''' Copies the text back into mFormula before raising LostFocus, so handlers reading Formula see
    ''' the edited text.
    ''' </summary>
    Private Sub EditorFormula_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        mFormula = rtbFormula.Text
        RaiseEvent LostFocus(sender, e)
    End Sub

    Private Sub advCaracteristicas_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCaracteristicas.SetPredefinedFilter
        ' Reads the type chosen by mnuCaractComercial_Click or mnuCaractEvaluada_Click, and
        ' ForcePredefinedFilter applies it.
        e.Filter.Add("TipoCaracteristica", mTipoCaracteristica)
        e.ForcePredefinedFilter = True
    End Sub

    Private Sub advCaracteristicasTabla_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCaracteristicasTabla.SetPredefinedFilter
        ' Uses the table ID that mnuCaractTabla_Click stores just before opening this search.
        e.Filter.Add("IDTabla", mstrIDTabla)
        e.ForcePredefinedFilter = True
    End Sub

    Private Sub advFormulas_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advFormulas.SetPredefinedFilter
        e.ForcePredefinedFilter = True
    End Sub

    Private Sub advTablas_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advTablas.SetPredefinedFilter
        e.ForcePredefinedFilter = True
    End Sub

#End Region

End Class
