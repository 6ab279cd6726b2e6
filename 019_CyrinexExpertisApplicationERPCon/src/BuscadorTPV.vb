' Implements a search-and-pick dialog: the caller sets the view, the reference column, the grid
' and search columns and optional fixed filters, then shows the form. On Load the settings are
' checked and the result grid columns are built. Typing text and pressing Enter, F5 or the search
' button runs Search, which asks DescomponerTexto for a filter string, queries the view through
' DataEngine and binds the rows to the grid. Picking a row copies it into Resultado and closes
' with OK. Holding Ctrl shows shortcut labels over the controls, and releasing it disposes them.
Option Compare Text
Option Explicit On


Imports Cyrinex.Expertis.Engine  'IFilter, IFilterComposer | AdoFilterComposer
Imports System.Text 'StringBuilder
Public Class BuscadorTPV

#Region " Variables de la Clase "


    'Datos del Bucador
    Private mCampoReferencia As String
    Private mEntityName As String
    ''' <summary>
    ''' Stays Nothing until SeleccionarFila runs; afterwards it holds the bound table's schema and
    ''' at most one row.
    ''' </summary>
    Private mResultado As DataTable
    Private mViewName As String

    'Columnas para el Grid de Resultados
    Private MGridCols As New List(Of DataGrdColInfo)
    'Columnas de búsqueda
    Private MFindCols As New List(Of String)
    'Filtro del resultado
    Private MFilterResult As New Filter

    'Guarda si mostrar todos los resultados de una 
    'búsqueda.
    'Por regla general se deberá controlar el número de resultados,
    'por temas de rendimiento.
    'Pero en algunos casos excepcionales, el usuario
    'podrá seleccionar del resultado entre un entorno muy pequeño de datos.
    Private MBlnVerTodoResultados As Boolean = False

    'Permite configurar el buscador para limitar los caracteres a introducir, 
    'y la forma en que se reciben los términos de busqueda.
    Private MBlnPermitirCaracEsp As Boolean = False

#End Region


#Region " Propiedades de la Clase "

    Public WriteOnly Property CampoReferencia() As String
        Set(ByVal value As String)
            mCampoReferencia = value
        End Set
    End Property

    Public Property EntityName() As String
        Get
            Return Me.mEntityName
        End Get
        Set(ByVal value As String)
            Me.mEntityName = value
        End Set
    End Property

    Public ReadOnly Property Resultado() As DataTable
        Get
            Return Me.mResultado
        End Get
    End Property

    Public Property ViewName() As String
        Get
            Return Me.mViewName
        End Get
        Set(ByVal value As String)
            Me.mViewName = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the whole list; assigning Nothing is reported later by CheckConfiguration.
    ''' </summary>
    Public WriteOnly Property GridCols() As List(Of DataGrdColInfo)
        Set(ByVal value As List(Of DataGrdColInfo))
            Me.MGridCols = value
        End Set
    End Property

    Public WriteOnly Property FindCols() As List(Of String)
        Set(ByVal value As List(Of String))
            Me.MFindCols = value
        End Set
    End Property

    Public WriteOnly Property FilterResult() As Filter
        Set(ByVal value As Filter)
            Me.MFilterResult = value
        End Set
    End Property

    Public WriteOnly Property VerTodoResultados() As Boolean
        Set(ByVal value As Boolean)
            Me.MBlnVerTodoResultados = value
        End Set
    End Property

    Public WriteOnly Property PermitirCaracteresEspeciales() As Boolean
        Set(ByVal value As Boolean)
            Me.MBlnPermitirCaracEsp = value
        End Set
    End Property


#End Region


#Region " Métodos "

    ''' <summary>
    ''' Checks every setting rather than stopping at the first: each missing one shows its own
    ''' message and sets DialogResult to Cancel, which ends a modal dialog. Load still calls
    ''' ConfigForm afterwards.
    ''' </summary>
    Private Function CheckConfiguration()

        ' Comprobaciones para ejecutar una búsqueda de resultados.

        If Length(Me.mEntityName) = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se ha configurado la propiedad EntityName del buscador.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

        If Length(Me.mViewName) = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se ha configurado la propiedad ViewName del buscador.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

        If Me.MGridCols Is Nothing OrElse Me.MGridCols.Count = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se ha configurado la colección de Columnas del Grid de Resultados.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

        If Me.MFindCols Is Nothing OrElse Me.MFindCols.Count = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se ha configurado la colección de Columnas de búsqueda de resultaados.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

        If Length(Me.mCampoReferencia) = 0 Then
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se ha configurado el campo de referencia para las búsquedas.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.DialogResult = DialogResult.Cancel
        End If

    End Function

    Private Sub ConfigForm()
        '___________________________________________________________________
        ' Carga la configuración inicial del Form.
        Me.LblFind.Text &= " " & Me.EntityName

        ' Configura el grid de resultados interno
        Dim MTable As New DataTable
        ' Grid columns are created in list order, each keyed by ColID, and the user cannot drag,
        ' group or remove them.
        For Each MColInfo As DataGrdColInfo In MGridCols
            Dim MColumn As Janus.Windows.GridEX.GridEXColumn = _
                Me.GrdResult.RootTable.Columns.Add(MColInfo.ColID)

            With MColumn
                .Caption = MColInfo.ColCaption
                .Width = MColInfo.ColWidth
                .Visible = MColInfo.ColVisible

                .AllowDrag = False
                .AllowGroup = False
                .AllowRemove = Janus.Windows.GridEX.InheritableBoolean.False
                .AllowSize = True
            End With
        Next

    End Sub

    ''' <summary>
    ''' The data source is replaced on every run, so an empty result clears the previous rows. Focus
    ''' ends on the first grid row when there are rows, otherwise back on the search box.
    ''' </summary>
    Private Sub Search()
        '_________________________________________________________
        ' Realiza la búsqueda del módulo. 

        Try
            Cursor = Cursors.WaitCursor

            ' Colección que guardará los todos los resultados del 
            ' término de búsqueda.
            Dim MColResult As New List(Of DataTable)

            Dim MEngine As New Engine.BE.DataEngine()
            ' Typed text wins over the list-all option: the fixed filter alone is used only when
            ' the box is blank and VerTodoResultados is True.
            If Not String.IsNullOrEmpty(Me.TxtBuscar.Text.Trim) Then

                'Debemos hacer una búsqueda por cada término
                ' Devolver un sólo resultado que debe cumplir todos los términos.
                Dim MLstTerms As List(Of String) = Me.DescomponerTexto(Me.TxtBuscar.Text)

                'Realizamos la búsqueda
                For Each MTerm As String In MLstTerms

                    ' Each entry from DescomponerTexto is already a composed filter string for the
                    ' configured view; tables with no rows are not added, so a term that finds
                    ' nothing is left out rather than emptying the result.
                    Dim MTable As DataTable = MEngine.Filter(Me.mViewName, "*", MTerm, , , False)

                    If MTable.Rows.Count > 0 Then
                        MColResult.Add(MTable)
                    End If

                Next

            Else

                ' Listado de todos los datos posibles
                If Me.MBlnVerTodoResultados Then

                    Dim MTable As DataTable = MEngine.Filter(Me.mViewName, Me.MFilterResult, , , , False)

                    If MTable.Rows.Count > 0 Then
                        MColResult.Add(MTable)
                    End If

                End If

            End If

            ' Validamos que el proceso devuelva resultados.
            Dim MData As DataTable = Nothing

            If MColResult.Count > 0 Then

                Dim MGroupList As List(Of List(Of DataRow)) = New List(Of List(Of DataRow))


                ' A single table is bound as is; the pairwise path below only runs when more than
                ' one table was collected.
                If MColResult.Count = 1 Then
                    ' Solo hay una tabla, similar a buscar con una palabra
                    MData = MColResult(0)
                Else
                    '- Anidamos las consultas
                    For I As Integer = 0 To MColResult.Count - 1

                        ' For every pair I < J, keeps the rows of table J whose reference value
                        ' also appears in table I, giving one list per pair.
                        For J As Integer = I + 1 To MColResult.Count - 1
                            Dim List As List(Of DataRow) = MColResult(J).AsEnumerable().Where(Function(reg2) _
                                                              MColResult(I).AsEnumerable().Select(Function(reg1) reg1(Me.mCampoReferencia)) _
                                                              .Contains(reg2(Me.mCampoReferencia))).ToList()
                            MGroupList.Add(List)
                        Next


                    Next

                    '- Sacamos el resultado más pequeño
                    Dim MLstMinResultados As List(Of DataRow) = Nothing
                    For Each MLstRows As List(Of DataRow) In MGroupList
                        ' Takes the first list, then any smaller one while the current pick is
                        ' non-empty. Once an empty list is picked it is kept, so with sizes 5, 3,
                        ' 0, 2 the choice goes 5, 3, 0 and no rows are bound.
                        If (MLstMinResultados Is Nothing) OrElse (MLstMinResultados.Count > 0 And MLstMinResultados.Count > MLstRows.Count) Then
                            MLstMinResultados = MLstRows
                        End If
                    Next

                    '- El resultado será la Tabla que proporcione la Rows con menos resultados
                    If (Not MLstMinResultados Is Nothing) AndAlso (MLstMinResultados.Count > 0) Then
                        MData = MLstMinResultados.CopyToDataTable()
                    End If

                End If

            End If

            Me.grdResult.DataSource = MData

            If Not MData Is Nothing AndAlso MData.Rows.Count > 0 Then
                Me.GrdResult.Focus()
            End If

        Finally

            ' Runs even if the query throws, so the wait cursor never stays on.
            Me.Cursor = Cursors.Default

            If Me.grdResult.RowCount > 0 Then
                Me.grdResult.Focus()
                Me.grdResult.Row = 0
            Else
                Me.TxtBuscar.Focus()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' Builds one LIKE pattern from the typed pieces. Example: "tornillo  m8" splits into
    ''' "tornillo", "" and "m8"; the empty piece is skipped, giving "%tornillo%m8". Each search
    ''' column then gets C LIKE '%tornillo%m8%', so the pieces must appear in that order.
    ''' </summary>
    Private Function DescomponerTexto(ByVal texto As String) As List(Of String)
        '_______________________________________________________________________
        ' Descompone el texto introducido por el usuario en diferentes 
        ' Filtros que posteriormente serán devueltos.

        Dim MTexto As String = texto.Trim
        Dim MLstResult As List(Of String)

        ' Splits on single spaces only, so repeated spaces leave empty pieces, which the checks
        ' below discard.
        Dim MLst() As String = MTexto.Split(Microsoft.VisualBasic.Space(1))
        MLstResult = New List(Of String)

        Dim MTextoMontado As String = String.Empty

        'Montamos el texto para realizar la búsqueda.
        For Each S As String In MLst

            ' Without special characters, a piece is kept only if it has a letter or digit; e.g.
            ' "-" is dropped. A kept piece is appended as typed, not stripped.
            If Not Me.MBlnPermitirCaracEsp Then
                If Not String.IsNullOrEmpty(Me.QuitarSignosOrtograficos(S).Trim) Then
                    MTextoMontado &= "%" & S
                End If
            Else
                If Not String.IsNullOrEmpty(S.Trim) Then
                    MTextoMontado &= "%" & S
                End If
            End If

        Next

        ' Blank or all-symbol input returns an empty list, so Search collects no tables.
        If String.IsNullOrEmpty(MTextoMontado) Then
            Return MLstResult
        End If

        'Generamos el Filtro
        Dim MFiltro As Filter = New Filter(FilterUnionOperator.Or)

        For Each C As String In MFindCols
            MFiltro.Add(New LikeFilterItem(C, MTextoMontado & "%"))
        Next

        Dim SBuscar As String = MFiltro.Compose(New AdoFilterComposer)

        ' The fixed result filter is appended with AND so typed searches stay inside the same
        ' subset used for list-all.
        If Not Me.MFilterResult Is Nothing AndAlso Me.MFilterResult.Count > 0 Then
            SBuscar &= " AND " & Me.MFilterResult.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer)
        End If

        ' The whole input becomes one filter string, so the returned list holds exactly one
        ' element, or none when no piece was kept.
        MLstResult.Add(SBuscar)

        Return MLstResult

    End Function

    ''' <summary>
    ''' Rebuilds Resultado as an empty clone of the bound table plus the first row whose reference
    ''' value equals the grid cell. Option Compare Text makes string matches case-insensitive.
    ''' DialogResult is set to OK even if no row matched, leaving Resultado empty.
    ''' </summary>
    Private Sub SeleccionarFila()
        '________________________________________________________________
        ' Selecciona el registro activo del grid y lo añade al resultado
        ' del buscador.

        Dim MRowSeleccionado As Janus.Windows.GridEX.GridEXRow = Me.GrdResult.GetRow
        If Not MRowSeleccionado Is Nothing Then

            Dim M As DataTable = CType(Me.GrdResult.DataSource, DataTable)
            Me.mResultado = M.Clone()

            Dim MResult As List(Of DataRow) = M.AsEnumerable.Where(Function(f) _
                    f.Item(Me.mCampoReferencia) = MRowSeleccionado.Cells(Me.mCampoReferencia).Value).ToList()

            If MResult.Count > 0 Then
                Me.mResultado.ImportRow(MResult(0))
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK

        Else
            Me.TxtBuscar.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Keeps only letters and digits, e.g. "m-8" becomes "m8"; used only to test whether a piece
    ''' has any of them.
    ''' </summary>
    Private Function QuitarSignosOrtograficos(ByVal s As String) As String
        Dim sb As New StringBuilder()
        For Each c As Char In s
            If Char.IsLetterOrDigit(c) Then sb.Append(c)
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Each shortcut label gets its own Font in the KeyDown handler, so the font is disposed with
    ''' the label. Disposing a control also removes it from its parent's Controls.
    ''' </summary>
    Private Sub QuitarCartel(ByVal cartel As Control)
        Dim MFont As Font = cartel.Font
        cartel.Dispose()
        MFont.Dispose()
    End Sub

    Private Sub Clear()
        Me.TxtBuscar.Text = String.Empty
        Me.GrdResult.DataSource = Nothing
    End Sub

#End Region


#Region " Eventos del Form "

    ''' <summary>
    ''' Labels are added only when none exists yet, because a held key repeats KeyDown and would
    ''' otherwise stack copies.
    ''' </summary>
    Private Sub BuscadorTPV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' e.Modifiers equals Keys.Control only when Ctrl is held alone, not with Shift or Alt.
        If e.Modifiers = Keys.Control Then

            ' Carteles informativos

            ' Carte el TextBox
            Dim MBlnControl As Boolean = False

            For Each MControl As Control In Me.TxtBuscar.Controls
                If TypeOf MControl Is Cyrinex.Expertis.Engine.UI.Label Then
                    MBlnControl = True
                    Exit For
                End If
            Next

            If Not MBlnControl Then

                Dim MLbl As New Cyrinex.Expertis.Engine.UI.Label()
                Me.TxtBuscar.Controls.Add(MLbl)
                MLbl.Text = Me.TxtBuscar.AccessibleDescription

                MLbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                MLbl.BackColor = Color.White
                MLbl.BorderStyle = BorderStyle.FixedSingle

                ' Centres the label on the box; the / results are Doubles converted to Integer,
                ' e.g. width 300 and label width 100 give x = 150 - 50 = 100.
                MLbl.Location = New Point((Me.TxtBuscar.Width / 2) - (MLbl.Width / 2), (Me.TxtBuscar.Height / 2) - (MLbl.Height / 2))
                MLbl.BringToFront()
            End If

            ' Pinta los botones.
            For Each MControl As Control In Me.PnlSearch.Controls

                If TypeOf MControl Is Cyrinex.Expertis.Engine.UI.Button Then
                    ' A button counts as labelled when it already has any child control.
                    If MControl.Controls.Count = 0 Then
                        Dim MLbl As New Cyrinex.Expertis.Engine.UI.Label()
                        MControl.Controls.Add(MLbl)
                        MLbl.Text = CType(MControl, Cyrinex.Expertis.Engine.UI.Button).ToolTipText

                        MLbl.Font = New Font("Verdana", 14, FontStyle.Bold)
                        MLbl.BackColor = Color.White
                        MLbl.BorderStyle = BorderStyle.FixedSingle

                        MLbl.Location = New Point((MControl.Width / 2) - (MLbl.Width / 2), (MControl.Height / 2) - (MLbl.Height / 2))
                        MLbl.BringToFront()
                    End If
                End If

            Next

            ' Carte el Grid
            Dim MBlnControlGrid As Boolean = False

            For Each MControl As Control In Me.GrdResult.Controls
                If TypeOf MControl Is Cyrinex.Expertis.Engine.UI.Label Then
                    MBlnControlGrid = True
                    Exit For
                End If
            Next

            If Not MBlnControlGrid Then

                Dim MLbl As New Cyrinex.Expertis.Engine.UI.Label()
                Me.GrdResult.Controls.Add(MLbl)
                MLbl.Text = Me.GrdResult.AccessibleDescription

                MLbl.Font = New Font("Verdana", 30, FontStyle.Bold)
                MLbl.BackColor = Color.White
                MLbl.BorderStyle = BorderStyle.FixedSingle

                MLbl.Location = New Point((Me.GrdResult.Width / 2) - (MLbl.Width / 2), (Me.GrdResult.Height / 2) - (MLbl.Height / 2))
                MLbl.BringToFront()
            End If

        End If

        ' Function keys act whether or not Ctrl is held: F1 search box, F2 first grid row, F5
        ' search, F11 pick, F12 or Esc cancel.
        Select Case e.KeyCode

            Case Keys.F1
                Me.TxtBuscar.Focus()

            Case Keys.F2

                Me.GrdResult.Focus()
                If Me.GrdResult.RowCount > 0 Then
                    Me.GrdResult.Row = 0
                End If

            Case Keys.F12, Keys.Escape
                Me.DialogResult = Windows.Forms.DialogResult.Cancel

            Case Keys.F5
                Search()

            Case Keys.F11
                SeleccionarFila()

        End Select

    End Sub

    Private Sub BuscadorTPV_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp

        If e.KeyCode = Windows.Forms.Keys.ControlKey Then

            ' Borra los carteles informativos del Control.

            For Each MControl As Control In Me.TxtBuscar.Controls
                If TypeOf MControl Is Cyrinex.Expertis.Engine.UI.Label Then
                    ' Exit For right after Remove keeps the loop from going on over a collection
                    ' it has just changed.
                    Me.TxtBuscar.Controls.Remove(MControl)
                    Me.QuitarCartel(MControl)
                    Exit For
                End If
            Next

            For Each MControl As Control In Me.PnlSearch.Controls
                If TypeOf MControl Is Cyrinex.Expertis.Engine.UI.Button Then
                    If CType(MControl, Cyrinex.Expertis.Engine.UI.Button).Controls.Count > 0 Then
                        ' Ends because disposing each child also takes it out of the button's
                        ' Controls, so index 0 moves to the next one.
                        Do While CType(MControl, Cyrinex.Expertis.Engine.UI.Button).Controls.Count > 0
                            Me.QuitarCartel(CType(MControl, Cyrinex.Expertis.Engine.UI.Button).Controls(0))
                        Loop
                        CType(MControl, Cyrinex.Expertis.Engine.UI.Button).Controls.Clear()
                    End If
                End If
            Next

            If Me.GrdResult.Controls.Count > 0 Then

                For Each MControl As Control In Me.GrdResult.Controls
                    If TypeOf MControl Is Cyrinex.Expertis.Engine.UI.Label Then
                        Me.GrdResult.Controls.Remove(MControl)
                        Me.QuitarCartel(MControl)
                        Exit For
                    End If
                Next

            End If

        End If
    End Sub

    Private Sub BuscadorTPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Order matters: the configuration is validated before the grid columns are built from
        ' MGridCols.
        Me.CheckConfiguration()
        Me.ConfigForm()

    End Sub

    Private Sub BuscadorTPV_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If Not Me.MBlnPermitirCaracEsp Then
            ' Only applies when special characters are not allowed: any typed character that is
            ' not a letter, digit, whitespace, backspace or control character is discarded.
            If Not Char.IsDigit(e.KeyChar) And Not Char.IsLetter(e.KeyChar) And Not Char.IsWhiteSpace(e.KeyChar) And Not e.KeyChar = Convert.ToChar(Keys.Back) And Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub GrdResult_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdResult.KeyDown

        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then
            SeleccionarFila()
        End If

    End Sub

    Private Sub GrdResult_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrdResult.MouseDoubleClick

        'Si se ha hecho doble click con el el ratón sobre una fila de grid
        If Me.GrdResult.HitTest = Janus.Windows.GridEX.GridArea.Row Then
            SeleccionarFila()
        End If

    End Sub

    Private Sub BtnSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSalir.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        SeleccionarFila()
    End Sub

    Private Sub BtnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBuscar.Click
        Search()
    End Sub

    ''' <summary>
    ''' Enter in the search box searches, while Enter in the grid picks the row, so the same key
    ''' means different things by focus.
    ''' </summary>
    Private Sub TxtBuscar_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBuscar.KeyDown
        If e.KeyCode = Keys.Enter OrElse e.KeyCode = Keys.Return Then
            Search()
        End If
    End Sub

#End Region


End Class
